''' <summary>
''' Technical data of the NHV units: sizes 6, 9 and 10, register types A to C, fan speeds 1 and 2
''' (columns 0 to 8 Speed1, 9 to 17 Speed2). Placeholder values, not product data: the source holds
''' no data for these units, so every value is taken from CFDataDHV for the same size, register and
''' fan speed.
''' </summary>
Public Class CFDataNHV : Inherits CFDataTopVent
    ''' <summary>
    ''' Only size and register are passed in. The fan speed that picks between the two halves of the
    ''' columns is read from m_eFanSpeed, which is not a constructor argument.
    ''' </summary>
    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nRegisterTyp As ERegisterTyp)
        MyBase.New(i_nGeraeteGroesse, i_nRegisterTyp)
    End Sub

    ''' <summary>
    ''' Used as every column of Anschlussleistung, so that value reads 0.0 for each unit and fan
    ''' speed.
    ''' </summary>
    Public Const FEHLT As Double = 0.0

    ''' <summary>
    ''' Eighteen columns: 0 to 8 for Speed1 and 9 to 17 for Speed2. Each half runs size 6, 9, 10,
    ''' with registers A, B, C inside a size. The column is therefore 9 for Speed2, plus 3 per size
    ''' step, plus the register offset: 9 + 3 + 1 = 13 for size 9, register B, Speed2. Gtyp repeats
    ''' across the two halves, so "NHV-9/B" names both column 4 and column 13 and cannot pick a
    ''' column by itself.
    ''' </summary>
    Public Shared dicValues As New Dictionary(Of String, Object()) From {
        {"Gtyp", {"NHV-6/A", "NHV-6/B", "NHV-6/C", "NHV-9/A", "NHV-9/B", "NHV-9/C", "NHV-10/A", "NHV-10/B", "NHV-10/C", "NHV-6/A", "NHV-6/B", "NHV-6/C", "NHV-9/A", "NHV-9/B", "NHV-9/C", "NHV-10/A", "NHV-10/B", "NHV-10/C"}},
        {"V_Nenn", {4500, 4300, 3800, 6600, 6600, 6000, 7500, 7500, 6900, 6100, 5900, 5300, 8700, 8700, 7900, 9700, 9700, 8900}},
        {"Ausblasdurchmesser", {0.5, 0.5, 0.5, 0.63, 0.63, 0.63, 0.63, 0.63, 0.63, 0.5, 0.5, 0.5, 0.63, 0.63, 0.63, 0.63, 0.63, 0.63}},
        {"V_min", {3100, 3100, 3100, 5000, 5000, 5000, 5000, 5000, 5000, 3100, 3100, 3100, 5000, 5000, 5000, 5000, 5000, 5000}},
        {"Pel_Nom_ges", {0.48, 0.48, 0.48, 0.7, 0.7, 0.7, 0.99, 0.99, 0.99, 0.69, 0.69, 0.69, 0.98, 0.98, 0.98, 1.53, 1.53, 1.53}},
        {"BeaufschlagteFlaeche_Nom", {376, 356, 310, 610, 610, 537, 727, 727, 648, 549, 525, 458, 900, 900, 783, 1058, 1058, 931}},
        {"Lp_ZUL_Nom", {47, 47, 47, 52, 52, 52, 61, 61, 61, 53, 53, 53, 58, 58, 58, 68, 68, 68}},
        {"Anschlussleistung", {FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT, FEHLT}},
        {"Stromaufnahme_max", {0.78, 0.78, 0.78, 1.15, 1.15, 1.15, 1.77, 1.77, 1.77, 1.25, 1.25, 1.25, 1.75, 1.75, 1.75, 3.35, 3.35, 3.35}},
        {"Spannung", {"3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400"}},
        {"Frequenz", {50, 50, 50, 50, 50, 50, 50, 50, 50, 50, 50, 50, 50, 50, 50, 50, 50, 50}},
        {"G_Gesamt", {97, 97, 97, 148, 148, 148, 182, 182, 182, 97, 97, 97, 148, 148, 148, 182, 182, 182}},
        {"Wasserinhalt_Register", {3.1, 3.1, 6.2, 4.7, 4.7, 9.4, 4.7, 4.7, 9.4, 3.1, 3.1, 6.2, 4.7, 4.7, 9.4, 4.7, 4.7, 9.4}},
        {"Wandabstand_max", {10, 10, 9, 13, 13, 12, 14, 14, 13, 12, 12, 11, 15, 15, 14, 17, 17, 16}},
        {"Wandabstand_min", {5, 5, 5, 5, 5, 5, 7, 7, 6, 6, 6, 6, 7, 7, 7, 8, 8, 7}},
        {"Geraeteabstand_max", {19, 19, 18, 25, 25, 23, 27, 27, 25, 23, 23, 21, 30, 30, 28, 33, 33, 31}},
        {"Geraeteabstand_min", {10, 10, 10, 12, 12, 12, 13, 13, 12, 12, 11, 11, 12, 12, 12, 15, 15, 15}}
    }

    ''' <summary>
    ''' Matches size, register and fan speed to a column. Its indexes must follow the same order as
    ''' the data arrays, since a swapped entry would read another unit's numbers without any error.
    ''' </summary>
    Private Shared oIndexEntries() As IndexEntry = {
        New IndexEntry(0, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed1),
        New IndexEntry(1, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed1),
        New IndexEntry(2, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed1),
        New IndexEntry(3, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed1),
        New IndexEntry(4, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed1),
        New IndexEntry(5, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed1),
        New IndexEntry(6, EGeraeteGroessen.GROESSE_10, ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed1),
        New IndexEntry(7, EGeraeteGroessen.GROESSE_10, ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed1),
        New IndexEntry(8, EGeraeteGroessen.GROESSE_10, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed1),
        New IndexEntry(9, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed2),
        New IndexEntry(10, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed2),
        New IndexEntry(11, EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
        New IndexEntry(12, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed2),
        New IndexEntry(13, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed2),
        New IndexEntry(14, EGeraeteGroessen.GROESSE_9, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2),
        New IndexEntry(15, EGeraeteGroessen.GROESSE_10, ERegisterTyp.TYP_A, CCommon.EFanSpeed.Speed2),
        New IndexEntry(16, EGeraeteGroessen.GROESSE_10, ERegisterTyp.TYP_B, CCommon.EFanSpeed.Speed2),
        New IndexEntry(17, EGeraeteGroessen.GROESSE_10, ERegisterTyp.TYP_C, CCommon.EFanSpeed.Speed2)
    }

    ''' <summary>
    ''' Index2 (the fan speed) and ValueDbl come from CFDataTopVent.
    ''' </summary>
    Public Overrides Function Value(ByVal i_strValue As String) As Object
        Dim nIndex As Integer
        Try
            ' For GROESSE_9, TYP_B and Speed2 this gives 13, so V_Nenn reads 8700, where Speed1
            ' (column 4) gives 6600. A register such as TYP_D, or a fan speed other than Speed1 or
            ' Speed2, gives -1, and the array access throws.
            nIndex = GetIndex(m_eGeraeteGroesse, m_eRegisterTyp, m_eFanSpeed)
            Return dicValues(i_strValue)(nIndex)
        Catch ex As Exception
            ' Wraps any failure, including a -1 index and an unknown value name, in a plain
            ' Exception whose message names both.
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, ex.Message))
        End Try
    End Function

    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eRegisterTyp As ERegisterTyp, ByVal i_eFanSpeed As CCommon.EFanSpeed) As Integer
        ' All three keys are compared on each entry, and the first full match returns; -1 when
        ' none matches.
        For Each oEntry In oIndexEntries
            If oEntry.eGeraeteGroesse = i_eGeraeteGroesse And oEntry.eRegisterTyp = i_eRegisterTyp And oEntry.eFanSpeed = i_eFanSpeed Then Return oEntry.nIndex
        Next
        Return -1
    End Function
End Class
