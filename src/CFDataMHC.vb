' Serves catalog data for nine unit variants that carry two register types, the first A, B or C
' and the second C or D. The column is found from size, both register types and fan speed, all
' held by the base class, which the three-argument constructor fills. Value resolves the column
' through GetIndex and returns that row's entry, and ValueDbl converts the result to Double. Each
' entry uses Speed2, and size 6 pairs only with a second type of C.
Option Strict On

Imports Milazo.ENUM

''' <summary>
''' Same lookup scheme as CFDataTHC, but the columns put 9AC, 9BC and 9CC before the D variants. The
''' same combination therefore maps to another column here, and rows cannot be copied between the
''' two classes unchanged. Rows such as "dp_SD" or the "_NK" distances do not exist here, so those
''' keys fail. The two hydraulic rows, which the mixed-air heating coil reads, are placeholders
''' taken from CFDataSHC for the same size and coils, not product data.
''' </summary>
Public Class CFDataMHC : Inherits CFDataTopVent : Implements IData

#Region "Labels -> Dictionary"

    Public Const NIM As Double = Double.NaN
    Public Const FEHLT As Double = 0.0R

    Private Shared DEFAULT_VALUES() As Object = New Object() {NIM, FEHLT, NIM, NIM, FEHLT, FEHLT}

    ''' <summary>
    ''' Rows hold nine entries ordered as the nIndex values in oIndexEntries. In each column
    ''' Wasserinhalt_Register equals heating plus cooling, e.g. column 6 gives 7.4 + 19.2 = 26.6;
    ''' keep the three rows consistent when editing.
    ''' </summary>
    Public Shared dicValues As New System.Collections.Generic.Dictionary(Of String, Object()) From {
        {"Gtyp", New Object() {"MHC-6AC", "MHC-6BC", "MHC-6CC", "MHC-9AC", "MHC-9BC", "MHC-9CC", "MHC-9AD", "MHC-9BD", "MHC-9CD"}},
        {"V_Nenn", New Object() {6000, 6000, 6000, 9000, 9000, 9000, 9000, 9000, 9000}},
        {"Ausblasdurchmesser", New Object() {0.5, 0.5, 0.5, 0.628, 0.628, 0.628, 0.628, 0.628, 0.628}},
        {"V_min", New Object() {3100, 3100, 3100, 5000, 5000, 5000, 5000, 5000, 5000}},
        {"Pel_ZUL_Nom", New Object() {1141, 1171, 1287, 1514, 1562, 1710, 1640, 1690, 1843}},
        {"dp_ZUL_Max_Optionen", New Object() {59, 46, 0, 391, 377, 332, 352, 338, 293}},
        {"ke-Wert", New Object() {2.2, 2.2, 2.2, 3, 3, 3, 3, 3, 3}},
        {"Pel_Steuerung", New Object() {80, 80, 80, 80, 80, 80, 80, 80, 80}},
        {"BeaufschlagteFlaeche_Nom", New Object() {537, 537, 537, 946, 946, 946, 946, 946, 946}},
        {"Lp_ZUL_Nom", New Object() {60, 60, 61, 60, 60, 60, 60, 60, 61}},
        {"ED_SD", New Object() {3, 3, 3, 3, 3, 3, 3, 3, 3}},
        {"kp_ZUL", New Object() {0.02, 0.02, 0.02, 0.03, 0.03, 0.03, 0.03, 0.03, 0.03}},
        {"Anschlussleistung", New Object() {1.9, 1.9, 1.9, 3.6, 3.6, 3.6, 3.6, 3.6, 3.6}},
        {"Stromaufnahme_max", New Object() {3, 3, 3, 5.9, 5.9, 5.9, 5.9, 5.9, 5.9}},
        {"Spannung", New Object() {"3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400"}},
        {"Frequenz", New Object() {50, 50, 50, 50, 50, 50, 50, 50, 50}},
        {"G_Gesamt", New Object() {286, 286, 292, 386, 386, 397, 397, 397, 408}},
        {"Wasserinhalt_Register", New Object() {12.5, 12.5, 15.8, 19.8, 19.8, 24.8, 26.6, 26.6, 31.6}},
        {"Wasserinhalt_Register_Heizen", New Object() {4.6, 4.6, 7.9, 7.4, 7.4, 12.4, 7.4, 7.4, 12.4}},
        {"Wasserinhalt_Register_Kuehlen", New Object() {7.9, 7.9, 7.9, 12.4, 12.4, 12.4, 19.2, 19.2, 19.2}},
        {"Wandabstand_max", New Object() {12, 12, 12, 15, 15, 15, 15, 15, 15}},
        {"Wandabstand_min", New Object() {6, 6, 6, 7, 7, 7, 7, 7, 7}},
        {"Geraeteabstand_max", New Object() {23, 23, 23, 31, 31, 31, 31, 31, 31}},
        {"Geraeteabstand_min", New Object() {12, 12, 12, 14, 14, 14, 14, 14, 14}},
        {"f_Hydraulik_Heizen", New Object() {1.2, 1.2, 1.2, 1.3, 1.3, 1.4, 1.3, 1.3, 1.4}},
        {"dp_Hydraulik_Heizen", New Object() {23, 23, 23, 23, 23, 23, 23, 23, 23}}
    }

#End Region

    ''' <summary>
    ''' Example: GROESSE_9, first type TYP_B, second type TYP_D and Speed2 match nIndex 7, so Gtyp
    ''' yields "MHC-9BD" and Pel_ZUL_Nom 1690. Swapping the two register types matches no entry,
    ''' because the first type is never D here.
    ''' </summary>
    Private Shared oIndexEntries() As IndexEntry2 = New IndexEntry2() {
      New IndexEntry2(0, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_A, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
      New IndexEntry2(1, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_B, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
      New IndexEntry2(2, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_C, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
      New IndexEntry2(3, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_A, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
      New IndexEntry2(4, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_B, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
      New IndexEntry2(5, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_C, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
      New IndexEntry2(6, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_A, ERegisterTyp.TYP_D, CCommon.EFanSpeed.Speed2),
      New IndexEntry2(7, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_B, ERegisterTyp.TYP_D, CCommon.EFanSpeed.Speed2),
      New IndexEntry2(8, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_C, ERegisterTyp.TYP_D, CCommon.EFanSpeed.Speed2)}

#Region "Constructor"

    ''' <summary>
    ''' Both register types go to the base unchecked; an unlisted combination is only noticed when
    ''' Value finds no entry and throws.
    ''' </summary>
    Public Sub New(ByVal i_nGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_nRegisterTyp As CFDataTopVent.ERegisterTyp, ByVal i_nRegisterTyp2 As CFDataTopVent.ERegisterTyp)
        MyBase.New(i_nGeraeteGroesse, i_nRegisterTyp, i_nRegisterTyp2)
    End Sub

#End Region

#Region "IData implementation"

    ''' <summary>
    ''' Setting a speed other than Speed2 makes every later Value call throw, since no entry carries
    ''' another speed.
    ''' </summary>
    Public Property Index2 As Integer Implements IData.Index2
        Get
            Return CInt(m_eFanSpeed)
        End Get
        Set(value As Integer)
            m_eFanSpeed = CType(value, CCommon.EFanSpeed)
        End Set
    End Property

    Overridable Overloads Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        Dim nIndex As Integer

        Try
            ' Four criteria are passed, and GetIndex returns -1 when any of them has no matching
            ' entry.
            nIndex = GetIndex(m_eGeraeteGroesse, m_eRegisterTyp, m_eRegisterTyp2, m_eFanSpeed)

            ' An unknown row raises KeyNotFoundException and an index of -1 raises
            ' IndexOutOfRangeException; both land in the handler below.
            Return dicValues(i_strValue)(nIndex)
        Catch ex As Exception
            ' The message names the key and the index; the original exception type and stack are
            ' not carried along.
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, ex.Message))
        End Try
    End Function

    Overridable Overloads Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        ' Calls Value, so a subclass override of Value also changes this result; text rows such as
        ' Gtyp fail the conversion.
        Return CDbl(Value(i_strValue))
    End Function

#End Region

#Region "GetIndex"

    Private Overloads Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, _
                                  ByVal i_eRegisterTyp As ERegisterTyp, _
                                  ByVal i_eRegisterTyp2 As ERegisterTyp, _
                                  ByVal i_eFanSpeed As CCommon.EFanSpeed) As Integer
        Dim ie As IndexEntry2

        For Each ie In oIndexEntries
            ' And evaluates all four comparisons rather than stopping early; the nIndex of the
            ' first entry where all hold is returned.
            If ie.eGeraeteGroesse = i_eGeraeteGroesse And _
               ie.eRegisterTyp = i_eRegisterTyp And _
                ie.eRegisterTyp2 = i_eRegisterTyp2 And _
               ie.eFanSpeed = i_eFanSpeed Then
                Return ie.nIndex
            End If
        Next

        Return -1
    End Function

#End Region

End Class
