''' <summary>
''' Root of every calculator and calculation step. All steps of one calculation share the same
''' results dictionary and unit data: a calculator hands both to each step it creates, and a step
''' reads what the earlier ones wrote.
''' </summary>
Public Class CFCalculateResults

    ''' <summary>
    ''' A hint of a calculation: the id of its text in the Output resource, and the value that
    ''' fills its {0}.
    ''' </summary>
    Public Class CHinweis
        Public Property HinweisId As String = ""
        Public Property Value As String = ""

        Public Sub New()
        End Sub

        Public Sub New(ByVal i_strHinweisId As String, ByVal i_strValue As String)
            HinweisId = i_strHinweisId
            Value = i_strValue
        End Sub

        ''' <summary>
        ''' The hint text in the current language. Rebuilt from the id alone, {0} stays empty.
        ''' </summary>
        Public ReadOnly Property Hinweis As String
            Get
                Dim strText As String = CFRessourcenmanager.GetInstance().GetText(HinweisId, CFRessourcenmanager.EResourceTypes.ResOutputTechnicalData)
                Return String.Format(strText, Value)
            End Get
        End Property
    End Class

    Private Const KEY_HINWEIS As String = "Hinweis"

    Protected m_dicResults As CDictObject
    Protected m_oData As IData

    ''' <summary>
    ''' The portfolios a variant belongs to; a variant limited to the Milazo portfolio does
    ''' ReDim m_arDevicePortFolio(0), which leaves the one entry Milazo (0).
    ''' </summary>
    Protected m_arDevicePortFolio() As CFPortfolioManager.EPortfolio = {CFPortfolioManager.EPortfolio.Milazo, CFPortfolioManager.EPortfolio.EU, CFPortfolioManager.EPortfolio.EU_NonEU, CFPortfolioManager.EPortfolio.CHN}

    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        m_dicResults = i_dicResults
        m_oData = i_oData
    End Sub

    Public ReadOnly Property Results As CDictObject
        Get
            Return m_dicResults
        End Get
    End Property

    ''' <summary>
    ''' True when the current portfolio is Milazo or one this variant lists.
    ''' </summary>
    Public Function ValidatePortfolio() As Boolean
        Dim ePortfolio As CFPortfolioManager.EPortfolio = CFPortfolioManager.GetInstance().GetCurrentPortfolio()
        Return ePortfolio = CFPortfolioManager.EPortfolio.Milazo OrElse Array.IndexOf(m_arDevicePortFolio, ePortfolio) >= 0
    End Function

    ''' <summary>
    ''' Sets a result; a value already stored under the key is replaced, since a calculator may
    ''' be run again on the same results.
    ''' </summary>
    Protected Sub Add(ByVal i_strKey As String, ByVal i_oValue As Object)
        m_dicResults.SetValue(i_strKey, i_oValue)
    End Sub

    Protected Sub AddData(ByVal i_strKey As String)
        AddData(i_strKey, i_strKey)
    End Sub

    Protected Sub AddData(ByVal i_strResultKey As String, ByVal i_strDataKey As String)
        Add(i_strResultKey, m_oData.Value(i_strDataKey))
    End Sub

    ''' <summary>
    ''' Marks the start of a section in the results, e.g. "----- Input Data -----".
    ''' </summary>
    Protected Sub AddDelimiter(ByVal i_strName As String)
        Add(String.Format("----- {0} -----", i_strName), "")
    End Sub

    Protected Function DataAsDbl(ByVal i_strKey As String) As Double
        Return m_oData.ValueDbl(i_strKey)
    End Function

    ''' <summary>
    ''' Appends a hint to the list under "Hinweis". An empty id, which every calculation passes
    ''' first, starts a new, empty list.
    ''' </summary>
    Protected Sub AddHinweis(Optional ByVal i_strHinweisId As String = "", Optional ByVal i_strValue As String = "")
        Dim oHinweise As List(Of CHinweis) = TryCast(m_dicResults.Value(KEY_HINWEIS), List(Of CHinweis))
        If oHinweise Is Nothing OrElse i_strHinweisId.Length = 0 Then
            oHinweise = New List(Of CHinweis)
            Add(KEY_HINWEIS, oHinweise)
        End If
        If i_strHinweisId.Length > 0 Then oHinweise.Add(New CHinweis(i_strHinweisId, i_strValue))
    End Sub

    ''' <summary>
    ''' A hint whose value is formatted here.
    ''' </summary>
    Protected Sub AddHinweis(ByVal i_strHinweisId As String, ByVal i_dblValue As Double, ByVal i_eFormat As CFormatHelper.EFormat)
        AddHinweis(i_strHinweisId, CFormatHelper.Format(i_dblValue, i_eFormat))
    End Sub

End Class
