''' <summary>
''' Supply units have three columns. A column's position in each row is the nIndex of oIndexEntries,
''' so all rows must keep three entries in this order.
''' </summary>
Public Class CFDataSC
    Inherits CFDataTopVent
    Implements IData

    ''' <summary>
    ''' Konstanten für die PRODUCT_DATA.xls
    ''' </summary>
    ''' <remarks></remarks>
    Public Const NIM As Double = Double.NaN       ' Not In Model
    ''' <summary>
    ''' FEHLT is 0.0, so through ValueDbl a missing value cannot be told from a real zero. NIM is
    ''' NaN and can only be detected with Double.IsNaN.
    ''' </summary>
    Public Const FEHLT As Double = 0.0#           ' Fehlt / nicht bekannt

    ' Default Values (Indexreihenfolge) für "PRODUCT_DATA.xls"
    Private Shared DEFAULT_VALUES As Object() = New Object() {
                                        FEHLT, ' 6-C (BG6 Germany)
                                        FEHLT, ' 9-C (BG9 Germany)
                                        FEHLT} ' 9-D (BG9 Germany)

    'Für gleiche Indizes dort, wo es möglich ist, immer den Index vom Register Heizen übernehmen!

    Public Shared dicValues As New Dictionary(Of String, Object()) From {
        {"Gtyp", {"SC-6-C", "SC-9-C", "SC-9-D"}},
        {"V_Nenn", {6000, 9000, 9000}},
        {"Ausblasdurchmesser", {0.5, 0.628, 0.628}},
        {"V_min", {3100, 5000, 5000}},
        {"Pel_ZUL_Nom", {1045, 1892, 2035}},
        {"dp_SD", {0, 0, 0}},
        {"dp_ZUL_Max_Optionen", {220, 50, 10}},
        {"ke-Wert", {2.07, 3.5, 3.5}},
        {"Pel_Steuerung", {50, 50, 50}},
        {"BeaufschlagteFlaeche_Nom", {537, 946, 946}},
        {"Schalldruck_Aussenluft", {47, 50, 50}},
        {"Lp_ZUL_Nom", {55, 59, 59}},
        {"ED_SD", {3, 3, 3}},
        {"kp_ZUL", {0.0063, 0.015, 0.015}},
        {"Anschlussleistung", {2.23, 3.33, 3.33}},
        {"Stromaufnahme_max", {4.17, 5.87, 5.87}},
        {"Spannung", {"3x400", "3x400", "3x400"}},
        {"Frequenz", {50, 50, 50}},
        {"G_Gesamt", {692, 879, 898}},
        {"G_SD", {20, 20, 20}},
        {"G_MehrGewicht_V3", {85, 101, 101}},
        {"G_Hydraulik_V3", {13.5, 15.3, 15.3}},
        {"Wasserinhalt_Register", {7.9, 12.4, 19.2}},
        {"Wandabstand_max", {12, 15, 15}},
        {"Wandabstand_min", {6, 7, 7}},
        {"Geraeteabstand_max", {23, 31, 31}},
        {"Geraeteabstand_min", {12, 14, 14}},
        {"f_Hydraulik_Heizen", {1.2, 1.4, 1.7}},
        {"dp_Hydraulik_Heizen", {23, 23, 23}},
        {"f_Hydraulik_Kuehlen", {1.2, 1.4, 1.7}},
        {"dp_Hydraulik_Kuehlen", {23, 23, 23}}
    }

    ' Index, eine neue Zeile pro Index!
    ' Tragen Sie hier alle Indizes ein, die verwendet werden sollen (Untermenge aus "PRODUCT_DATA.xls")
    Private Shared oIndexEntries As IndexEntry() = {New IndexEntry(0, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
                                                   New IndexEntry(1, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
                                                   New IndexEntry(2, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_D, CCommon.EFanSpeed.Speed2)}

    ''' <summary>
    ''' Konstruktor
    ''' </summary>
    ''' <param name="i_nGeraeteGroesse"></param>
    ''' <param name="i_nRegisterTyp"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nRegisterTyp As ERegisterTyp)
        ' Hinweis: Bemerkung kommt aus Geräteart
        MyBase.New(i_nGeraeteGroesse, i_nRegisterTyp)
    End Sub

    ''' <summary>
    ''' Because of Shadows, this member is reached through IData but not through a CFDataTopVent
    ''' reference. Unlike in CFDataMP, the fan speed set here is part of the lookup in Value. The
    ''' cast accepts any integer without a check.
    ''' </summary>
    Public Shadows Property Index2 As Integer Implements IData.Index2
        Get
            ' Index '0' = EFan_Speed.Speed1, '1' = EFan_Speed.Speed2
            ' -> hier muss Speed1 oder Speed2 zurückgegeben werden
            Return (m_eFanSpeed)
        End Get
        Set(value As Integer)
            ' Index '0' = EFan_Speed.Speed1, '1' = EFan_Speed.Speed2
            m_eFanSpeed = CType(value, CCommon.EFanSpeed)
        End Set

    End Property

    ''' <summary>
    ''' Werte aus 'PRODUCT_DATA_SC.xls' laden
    ''' </summary>
    ''' <param name="i_strValue">Wert</param>
    ''' <returns></returns>
    Public Overridable Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        ' Index ermitteln
        Dim nIndex As Integer

        Try
            ' Every entry in oIndexEntries is for Speed2. Unless m_eFanSpeed is Speed2 (Index2 = 1
            ' per the comment above), GetIndex returns -1 and the read below throws. Example: size
            ' 9, TYP_D, Speed2 gives index 2, where "Pel_ZUL_Nom" is 2035.
            nIndex = CFDataSC.GetIndex(Me.m_eGeraeteGroesse, Me.m_eRegisterTyp, Me.m_eFanSpeed)

            ' An unknown key and index -1 both land in the Catch. Only the message of the original
            ' exception is kept.
            Return CFDataSC.dicValues.Item(i_strValue)(nIndex)

        Catch oExc As Exception
            ' Exception mit zusätzlichen Infos weitergeben
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, oExc.Message))
        End Try
    End Function

    ''' <summary>
    ''' Werte aus 'PRODUCT_DATA_SC.xls' laden (als Double)
    ''' </summary>
    ''' <param name="i_strValue">Wert</param>
    ''' <returns></returns>
    Public Overridable Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        ' This calls Me.Value, so an override of Value in a derived class also decides what this
        ' returns. Text cells such as "Gtyp" throw InvalidCastException.
        Return CType(Me.Value(i_strValue), Double)
    End Function

    ''' <summary>
    ''' Ermittelt den Index auf Basis der übergebenen Gerätegröße, des Registertyps und der Lüfterstufe
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, i_eRegisterTyp As ERegisterTyp, i_eFanSpeed As CCommon.EFanSpeed) As Integer
        ' The first match wins. All three criteria must agree.
        For Each oEntry As IndexEntry In oIndexEntries
            If oEntry.eGeraeteGroesse = i_eGeraeteGroesse And
                oEntry.eRegisterTyp = i_eRegisterTyp And
                oEntry.eFanSpeed = i_eFanSpeed Then

                Return oEntry.nIndex
            End If
        Next
        Return (-1)
    End Function
End Class
