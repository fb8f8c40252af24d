Imports System.Windows.Forms

Public Class UiTests

    ''' <summary>
    ''' The unit-specific container as the main window uses it, shown in a form so that its
    ''' inputs count as visible.
    ''' </summary>
    Private Shared Function ShowMask(ByVal oForm As Form, ByVal strDevice As String) As UInputUnitBase
        Dim oMask As New UInputUnitBase With {.Dock = DockStyle.Fill}
        oForm.Controls.Add(oMask)
        oForm.Show()
        Dim tDevice As New CCommon.TDeviceDescription(CCommon.GetFullPath(strDevice))
        oMask.Add(tDevice)
        oMask.SetInputMask(tDevice)
        Return oMask
    End Function

    Private Shared Function Part(Of T As Control)(ByVal oMask As UInputUnitBase, ByVal strName As String) As T
        Return DirectCast(oMask.CurDevice.Controls.Find(strName, True)(0), T)
    End Function

    <Fact>
    Public Sub RoofVentPanelTakesMaskAndLimitsOfTheUnitType()
        Using oForm As New Form
            Dim oMask As UInputUnitBase = ShowMask(oForm, "RG")
            Assert.IsType(Of UInputUnitRoofVentGas)(oMask.CurDevice)
            Assert.True(Part(Of UInputCheckBox)(oMask, "uVereisungsschutz").Enable1)
            Assert.False(Part(Of UInputNumeric)(oMask, "uZusDruckverlust").Enable2)
            ' The limit row is named "uEffVolumenstrom", the control "uEffVolumenStrom".
            Assert.Equal(5000.0, Part(Of UInputNumeric)(oMask, "uEffVolumenStrom").edValue1.Value)

            Dim tKG As New CCommon.TDeviceDescription(CCommon.GetFullPath("KG"))
            oMask.Add(tKG)
            oMask.SetInputMask(tKG)
            Assert.False(Part(Of UInputCheckBox)(oMask, "uVereisungsschutz").Enable1)
        End Using
    End Sub

    <Fact>
    Public Sub ValidateInputRefusesAValueOutOfRange()
        Using oForm As New Form
            Dim oMask As UInputUnitBase = ShowMask(oForm, "RG")
            Dim oLoss As UInputNumeric = Part(Of UInputNumeric)(oMask, "uZusDruckverlust")
            oLoss.edValue1.Value = 350
            Assert.True(oMask.ValidateInput())
            Dim lstCaptions As New List(Of String)
            oLoss.edValue1.Value = 351
            Assert.False(Answering(Function() oMask.ValidateInput(), lstCaptions))
            oLoss.edValue1.Text = "abc"
            Assert.False(Answering(Function() oMask.ValidateInput(), lstCaptions))
            Assert.Equal(2, lstCaptions.Count)
        End Using
    End Sub

    <Fact>
    Public Sub NominalAirflowBoxLocksTheAirflowField()
        Using oForm As New Form
            Dim oMask As UInputUnitBase = ShowMask(oForm, "PVH")
            Dim oNominal As UInputCheckBox = Part(Of UInputCheckBox)(oMask, "uNominalVolumenstrom")
            Dim oFlow As UInputNumeric = Part(Of UInputNumeric)(oMask, "uEffVolumenStrom")
            Assert.True(oNominal.chkValue1.Checked)
            Assert.False(oFlow.Enable1)
            oFlow.edValue1.Value = 20000
            oNominal.chkValue1.Checked = False
            Assert.True(oFlow.Enable1)
            Assert.Equal(9000.0, oFlow.edValue1.Value)
        End Using
    End Sub

    <Fact>
    Public Sub PanelInputGivesAndTakesItsValues()
        Using oForm As New Form
            Dim oMask As UInputUnitBase = ShowMask(oForm, "PVC")
            Dim oPanel As IInputUnit = DirectCast(oMask.CurDevice, IInputUnit)
            Dim oInput As CDictObject = oPanel.Input
            Assert.Equal(True, oInput.Value("VolumenstromNominalBenutzen"))
            Assert.Equal(0, oInput.ValueInt("EingabeVolumenstrom"))

            oInput.SetValue("dp_Zul", 120.5)
            oInput.SetValue("VolumenstromNominalBenutzen", False)
            oInput.SetValue("EingabeVolumenstrom", 7000)
            oPanel.Input = oInput
            Dim oBack As CDictObject = oPanel.Input
            Assert.Equal(120.5, oBack.ValueDbl("dp_Zul"))
            Assert.Equal(7000, oBack.ValueInt("EingabeVolumenstrom"))
            Assert.True(oMask.ValidateInput())
        End Using
    End Sub

    <Fact>
    Public Sub TabControlShowsAHiddenPageAtItsPlace()
        Using oForm As New Form
            Dim oTabs As New UTabControl
            Dim aPages As UTabPage() = {New UTabPage, New UTabPage, New UTabPage}
            oTabs.TabPages.AddRange(aPages)
            oForm.Controls.Add(oTabs)
            oForm.Show()
            oTabs.Item(aPages(1)) = False
            oTabs.Item(aPages(2)) = False
            Assert.False(oTabs.Item(aPages(1)))
            Assert.Equal(1, oTabs.TabPages.Count)
            oTabs.Item(aPages(2)) = True
            oTabs.Item(aPages(1)) = True
            Assert.Equal(1, oTabs.TabPages.IndexOf(aPages(1)))
            Assert.Equal(2, oTabs.TabPages.IndexOf(aPages(2)))
        End Using
    End Sub

    <Fact>
    Public Sub TreeCurrentNodeSelectsAndRaisesSelectionChanged()
        Using oForm As New Form
            Dim oTree As New UTree
            oForm.Controls.Add(oTree)
            oForm.Show()
            For Each tDevice As CCommon.TDeviceDescription In CCommon.DEVICES
                If tDevice.Description = "MH" Then
                    Dim oEnergy As TreeNode = oTree.Nodes(oTree.Nodes.Add(New UTreeNode(True, False, tDevice)))
                    Dim oGroup As TreeNode = oEnergy.Nodes(oEnergy.Nodes.Add(New UTreeNode(False, True, tDevice)))
                    oGroup.Nodes.Add(New UTreeNode(False, False, tDevice))
                End If
            Next
            Dim strSelected As String = Nothing
            AddHandler oTree.SelectionChanged, Sub(sender, e) strSelected = e.strNode

            Assert.Null(oTree.CurrentNode)
            oTree.CurrentNode = CCommon.GetFullPath("MH")
            Assert.Equal(CCommon.GetFullPath("MH"), strSelected)
            Assert.True(New CCommon.TDeviceDescription(strSelected).Valid)
            Assert.Equal("TopVent MH", oTree.CurrentLeaf)
        End Using
    End Sub

    <Fact>
    Public Sub UnlockPortfolioRefusesAKey()
        Using oForm As New FUnlockPortfolio
            oForm.Show()
            oForm.Controls.Find("txtKey", True)(0).Text = "EU_NonEU"
            DirectCast(oForm.Controls.Find("bnValidateKey", True)(0), Button).PerformClick()
            Assert.Equal("?", oForm.Controls.Find("lblResult", True)(0).Text)
            Assert.False(oForm.Controls.Find("bnOK", True)(0).Enabled)
            Assert.Equal(CFPortfolioManager.EPortfolio.Unknown, oForm.PortFolio)
        End Using
    End Sub

    <Fact>
    Public Sub AboutBoxShowsTheCurrentPortfolio()
        Using oForm As New FAbout
            oForm.Show()
            Dim strPortfolio As String = CFPortfolioManager.GetInstance.GetCurrentPortfolioAsText
            Assert.EndsWith(" " & strPortfolio, oForm.Controls.Find("lblPortfolio", True)(0).Text)
            Assert.Equal(CFRessourcenmanager.GetInstance.GetText("FrmAbout", CFRessourcenmanager.EResourceTypes.ResText), oForm.Text)
        End Using
    End Sub

End Class
