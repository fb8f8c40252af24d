Imports System.Windows.Forms

Public Class UiTests

    ''' <summary>
    ''' The unit-specific container as the main window uses it, shown in a form so that its
    ''' inputs count as visible.
    ''' </summary>
    Private Shared Function ShowMask(ByVal oForm As Form, ByVal strDevice As String) As UInputUnitBase
        ' Docking fills the form, so the panel is laid out at the form's size.
        Dim oMask As New UInputUnitBase With {.Dock = DockStyle.Fill}
        oForm.Controls.Add(oMask)
        ' The form is shown before Add and SetInputMask, so the unit panel is built inside a
        ' visible form.
        oForm.Show()
        ' GetFullPath turns the short unit name into the path the device description is built
        ' from.
        Dim tDevice As New CCommon.TDeviceDescription(CCommon.GetFullPath(strDevice))
        ' Add creates the unit panel and SetInputMask then applies the mask and limits of that
        ' type. The KG switch below repeats the same pair.
        oMask.Add(tDevice)
        oMask.SetInputMask(tDevice)
        Return oMask
    End Function

    Private Shared Function Part(Of T As Control)(ByVal oMask As UInputUnitBase, ByVal strName As String) As T
        ' Searches only the current unit panel, including nested controls. A missing name or a
        ' control of another type throws.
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
            ' The same mask is switched to KG, and frost protection becomes disabled. SetInputMask
            ' therefore sets the state from the new type instead of keeping RG's.
            oMask.SetInputMask(tKG)
            Assert.False(Part(Of UInputCheckBox)(oMask, "uVereisungsschutz").Enable1)
        End Using
    End Sub

    <Fact>
    Public Sub NominalAirflowBoxLocksTheAirflowField()
        Using oForm As New Form
            Dim oMask As UInputUnitBase = ShowMask(oForm, "PVH")
            Dim oNominal As UInputCheckBox = Part(Of UInputCheckBox)(oMask, "uNominalVolumenstrom")
            Dim oFlow As UInputNumeric = Part(Of UInputNumeric)(oMask, "uEffVolumenStrom")
            ' For PVH the nominal box starts checked and locks the air flow field.
            Assert.True(oNominal.chkValue1.Checked)
            Assert.False(oFlow.Enable1)
            oFlow.edValue1.Value = 20000
            oNominal.chkValue1.Checked = False
            Assert.True(oFlow.Enable1)
            ' After unchecking, the field shows 9000, not the 20000 written while it was locked.
            Assert.Equal(9000.0, oFlow.edValue1.Value)
        End Using
    End Sub

    <Fact>
    Public Sub UnlockPortfolioRefusesAKey()
        Using oForm As New FUnlockPortfolio
            oForm.Show()
            oForm.Controls.Find("txtKey", True)(0).Text = "EU_NonEU"
            DirectCast(oForm.Controls.Find("bnValidateKey", True)(0), Button).PerformClick()
            ' The key is refused: the result label shows "?", OK stays disabled and the portfolio
            ' remains Unknown.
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
            ' The label must end with a space followed by the current portfolio text.
            Assert.EndsWith(" " & strPortfolio, oForm.Controls.Find("lblPortfolio", True)(0).Text)
            Assert.Equal(CFRessourcenmanager.GetInstance.GetText("FrmAbout", CFRessourcenmanager.EResourceTypes.ResText), oForm.Text)
        End Using
    End Sub

End Class
