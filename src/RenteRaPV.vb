' Holds fixed nominal data for two ProcessVent sizes and returns a value by key for the selected
' size. CFDataProcessVent stores the size and register type chosen at construction. CFDataPV turns
' that size into a column number through oIndexEntries and reads that column from the per-key
' arrays in dicValues. Any lookup failure is rethrown as an exception that names the key and the
' index.
Imports Common

Public Class CFDataProcessVent
    ''' <summary>
    ''' Pairs a column number with a size and register type; the two-argument constructor defaults
    ''' the register to TYP_A.
    ''' </summary>
    Protected Structure IndexEntry
        Dim nIndex As Integer
        Dim eGeraeteGroesse As EGeraeteGroessen
        Dim eRegisterTyp As ERegisterTyp

        Public Sub New(ByVal i_nIndex As Integer, ByVal i_eGeraeteGroesse As EGeraeteGroessen)
            nIndex = i_nIndex
            eGeraeteGroesse = i_eGeraeteGroesse
            eRegisterTyp = ERegisterTyp.TYP_A
        End Sub
        Public Sub New(ByVal i_nIndex As Integer, ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eRegisterTyp As ERegisterTyp)
            nIndex = i_nIndex
            eGeraeteGroesse = i_eGeraeteGroesse
            eRegisterTyp = i_eRegisterTyp
        End Sub
    End Structure
    Public Enum EGeraeteGroessen As Integer
        GROESSE_SV
        GROESSE_HV
    End Enum
    Public Enum ERegisterTyp As Integer
        TYP_A
        TYP_B
        TYP_C
        TYP_D
        ''' <summary>
        ''' NONE is explicitly -1, while TYP_A to TYP_D take the default values 0 to 3.
        ''' </summary>
        NONE = -1
    End Enum

    Protected m_eGeraeteGroesse As EGeraeteGroessen
    Protected m_eRegisterTyp As ERegisterTyp
#Region "Public Functions"

    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen)
        m_eGeraeteGroesse = i_nGeraeteGroesse
        m_eRegisterTyp = ERegisterTyp.TYP_A
    End Sub
    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nRegisterTyp As ERegisterTyp)
        m_eGeraeteGroesse = i_nGeraeteGroesse
        m_eRegisterTyp = i_nRegisterTyp
    End Sub
#End Region

End Class
Public Class CFDataPV
    Inherits CFDataProcessVent
    Implements IData

    ''' <summary>
    ''' Each array holds one value per size, in the column order given by oIndexEntries (0 for SV, 1
    ''' for HV); e.g. V_Nenn for GROESSE_HV reads column 1, giving 12000.
    ''' </summary>
    Public Shared dicValues As New Dictionary(Of String, Object()) From {
        {"Gtyp_AS", {"PV-10-SV-AS", "PV-10-HV-AS"}},
        {"Gtyp_AH", {"PV-10-SV-AH", "PV-10-HV-AH"}},
        {"V_Nenn", {10000, 12000}},
        {"V_min", {4000, 4000}},
        {"V_max", {12000, 12000}},
        {"RWZ_Nom", {0.61, 0.61}},
        {"RWZ_Ref", {0.75, 0.75}},
        {"Pel_Nom_ges", {1.92, 3.28}},
        {"Pel_ZUL_Nom", {1870, 3230}},
        {"dp_ZUL_Max_Optionen", {570, 810}},
        {"ke", {4.1, 4.9}},
        {"Pel_reg", {50, 50}},
        {"Lp_AUL_Nom", {71, 78}},
        {"ED_SD_AUL", {0, 0}},
        {"Lp_ZUL_Nom", {66, 74}},
        {"ED_SD_ZUL", {0, 0}},
        {"Lp_ZUL_Option_Nom", {75, 81}},
        {"ED_SD_Option_ZUL", {0, 0}},
        {"kp_ZUL", {0.015, 0.0167}},
        {"Anschlussleistung", {4.8, 8.2}},
        {"Stromaufnahme_max", {7.8, 13}},
        {"Spannung", {"3x400", "3x400"}},
        {"Frequenz", {50, 50}},
        {"G_Gesamt", {1657, 1657}},
        {"Wasserinhalt_Register", {}}}

    ''' <summary>
    ''' Column numbers here must match the array positions in dicValues.
    ''' </summary>
    Private Shared oIndexEntries() As IndexEntry = {New IndexEntry(0, EGeraeteGroessen.GROESSE_SV), New IndexEntry(1, EGeraeteGroessen.GROESSE_HV)}

#Region "Public Functions"

    Public Sub New(ByVal i_nGeraeteGroesse As CFDataProcessVent.EGeraeteGroessen)
        MyBase.New(i_nGeraeteGroesse)
    End Sub
#End Region
#Region "Accessor Functions"

    ''' <summary>
    ''' Linear search over the entries; a size with no entry yields -1.
    ''' </summary>
    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As CFDataProcessVent.EGeraeteGroessen) As Integer
        For Each obj As IndexEntry In oIndexEntries
            If obj.eGeraeteGroesse = i_eGeraeteGroesse Then Return obj.nIndex

        Next
        Return -1
    End Function
    ''' <summary>
    ''' Always returns -1.
    ''' </summary>
    Public Property Index2 As Integer Implements IData.Index2
        Get
            Return -1
        End Get
        Set(value As Integer)
        End Set
    End Property
    ''' <summary>
    ''' Returns the requested value
    ''' </summary>
    ''' <param name="i_strValue">The key</param>
    Public Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        Dim nIndex As Integer
        Try
            nIndex = GetIndex(m_eGeraeteGroesse)
            ' A missing key or an index of -1 throws inside the Try, and the catch below adds the
            ' key and index to the message.
            Return CFDataPV.dicValues.Item(i_strValue)(nIndex)
        Catch ex As Exception
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, ex.Message))
        End Try
    End Function


    Public Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        ' Values that are not numeric, such as the Spannung text, make CDbl throw; this conversion
        ' is outside the Try in Value, so it is not wrapped.
        Return CDbl(Value(i_strValue))
    End Function
#End Region


End Class
