' Wraps one DataGridView, handed in at construction and kept in m_grdGrid for derived grid
' classes, with helpers to add rows, color cell text, find columns by name and fetch localized
' labels. AddRow calls Rows.Add first and then hands the new row index to SetColor, so coloring
' always follows the add.
Option Explicit On
Option Strict On

Public Class CFGridBase

#Region "Declarations"

    Protected m_grdGrid As DataGridView

    Public Enum EColor As Integer
        Normal
        Red
        Blue
    End Enum

#End Region

#Region "Methods"

    Public Sub New(ByRef io_grdGrid As System.Windows.Forms.DataGridView)
        m_grdGrid = io_grdGrid
    End Sub

    Public Sub Clear()
        m_grdGrid.Rows.Clear()
    End Sub

    ''' <summary>
    ''' Returns the index Rows.Add gives the new row. With Normal no style is touched; with Red or
    ''' Blue every cell of the row gets that text color.
    ''' </summary>
    Protected Function AddRow(ByVal i_oValues As Object(), Optional i_eColor As EColor = EColor.Normal) As Integer
        Dim nIndex As Integer
        nIndex = m_grdGrid.Rows.Add(i_oValues)

        Select Case i_eColor
            Case EColor.Red, EColor.Blue
                SetColor(nIndex, i_eColor)
        End Select
        Return nIndex
    End Function

    ''' <summary>
    ''' Colors cell by cell: column n takes i_eColors(n) for each n below the value count, so the
    ''' color array must be at least as long as the value array.
    ''' </summary>
    Protected Function AddRow(ByVal i_oValues As Object(), ByVal i_eColors As EColor()) As Integer
        Dim nValueCount As Integer = i_oValues.Length
        Dim nColorCount As Integer = i_eColors.Length
        Dim nIndex As Integer = m_grdGrid.Rows.Add(i_oValues)

        For nCol As Integer = 0 To nValueCount - 1
            SetColor(nIndex, nCol, i_eColors(nCol))
        Next
        Return nIndex

    End Function

    ''' <summary>
    ''' Compares names ignoring case and returns the index of the first match, or -1 when no column
    ''' has that name.
    ''' </summary>
    Protected Function GetColIndex(ByVal i_strColName As String) As Integer
        For Each oColumn As DataGridViewColumn In m_grdGrid.Columns
            If String.Compare(oColumn.Name, i_strColName, True) = 0 Then
                Return m_grdGrid.Columns.IndexOf(oColumn)
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Only Red and Blue change a cell; Normal leaves whatever ForeColor the cell already has, and
    ''' the result is True in every case.
    ''' </summary>
    Protected Function SetColor(ByVal i_nRowIndex As Integer, ByVal i_eColor As EColor) As Boolean

        Dim oRow As DataGridViewRow = m_grdGrid.Rows(i_nRowIndex)

        For Each oCell As DataGridViewCell In oRow.Cells
            Select Case i_eColor
                Case EColor.Red
                    oCell.Style.ForeColor = Color.Red
                Case EColor.Blue
                    oCell.Style.ForeColor = Color.Blue
            End Select
        Next
        Return True

    End Function

    Protected Function SetColor(ByVal i_nRowIndex As Integer, ByVal i_nColIndex As Integer, ByVal i_eColor As EColor) As Boolean
        Dim oCell As DataGridViewCell
        oCell = m_grdGrid.Rows(i_nRowIndex).Cells(i_nColIndex)

        Select Case i_eColor
            Case EColor.Red
                oCell.Style.ForeColor = Color.Red
            Case EColor.Blue
                oCell.Style.ForeColor = Color.Blue
        End Select

        Return True
    End Function

    Protected Function Lbl(ByVal i_strID As String) As String
        Dim strLabel As String
        strLabel = CFRessourcenmanager.GetInstance.GetText(i_strID, CFRessourcenmanager.EResourceTypes.ResText)
        Return strLabel
    End Function

#End Region

End Class
