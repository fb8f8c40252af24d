''' <summary>
''' Serves technical data for eight RHC roof unit variants, chosen by unit size, an ERueckwaermzahl
''' value and a pair of register types. dicValues holds one value per variant under each parameter
''' name, and oIndexEntries maps each four-part combination to its column. Value resolves the column
''' through GetIndex from m_eGeraeteGroesse, m_eRWZahl, m_eRegisterTyp and m_eRegisterTyp2, then
''' reads the named row, and ValueDbl converts the result to Double. Index2 carries no state in this
''' class.
''' </summary>
Public Class CFDataRHC
    Inherits CFDataRoofVent
    Implements IData

    ''' <summary>
    ''' Technische Daten
    ''' </summary>
    Public Shared dicValues As New Dictionary(Of String, Object()) From {
        {"Gtyp", {"RHC-6BC-RX", "RHC-6CC-RX", "RHC-9BC-RX", "RHC-9BD-RX", "RHC-9CC-RX", "RHC-9CD-RX", "RHC-9DC-RX", "RHC-9DD-RX"}},
        {"V_Nenn", {5500, 5500, 8000, 8000, 8000, 8000, 8000, 8000}},
        {"Ausblasdurchmesser", {0.5, 0.5, 0.628, 0.628, 0.628, 0.628, 0.628, 0.628}},
        {"V_min", {3100, 3100, 5000, 5000, 5000, 5000, 5000, 5000}},
        {"RWZ_Nom", {0.77, 0.77, 0.78, 0.78, 0.78, 0.78, 0.78, 0.78}},
        {"RWZ_Ref", {0.75, 0.75, 0.75, 0.75, 0.75, 0.75, 0.75, 0.75}},
        {"Pel_Nom_ges", {2.22, 2.28, 3.44, 3.55, 3.58, 3.69, 3.69, 3.93}},
        {"Pel_ZUL_Nom", {1183, 1251, 1844, 1952, 1990, 2100, 2100, 2332}},
        {"dp_SD_AUL", {10, 10, 10, 10, 10, 10, 10, 10}},
        {"dp_SD_ZUL", {22, 22, 26, 26, 26, 26, 26, 26}},
        {"dp_ZUL_Max_Optionen", {80, 50, 170, 140, 130, 100, 100, 40}},
        {"Pel_FOL_Nom", {1032, 1032, 1594, 1594, 1594, 1594, 1594, 1594}},
        {"dp_SD_ABL", {0, 0, 0, 0, 0, 0, 0, 0}},
        {"dp_SD_FOL", {50, 50, 53, 53, 53, 53, 53, 53}},
        {"dp_FOL_Max_Optionen", {190, 190, 300, 300, 300, 300, 300, 300}},
        {"ke", {2.2, 2.2, 3.8, 3.8, 3.8, 3.8, 3.8, 3.8}},
        {"Pel_reg", {50, 50, 50, 50, 50, 50, 50, 50}},
        {"BeaufschlagteFlaeche_Nom", {480, 480, 797, 797, 797, 797, 797, 797}},
        {"Lp_AUL_Nom", {44, 44, 44, 44, 44, 44, 44, 44}},
        {"ED_SD_AUL", {3, 3, 3, 3, 3, 3, 3, 3}},
        {"Lp_ABL_Nom", {44, 44, 42, 42, 42, 42, 42, 42}},
        {"ED_SD_ABL", {2, 2, 2, 2, 2, 2, 2, 2}},
        {"Lp_ZUL_Nom", {51, 51, 51, 51, 51, 51, 51, 51}},
        {"ED_SD_ZUL", {15, 15, 15, 15, 15, 15, 15, 15}},
        {"Lp_FOL_Nom", {56, 56, 55, 55, 55, 55, 55, 55}},
        {"ED_SD_FOL", {11, 11, 11, 11, 11, 11, 11, 11}},
        {"kp_ZUL", {0.0105, 0.0105, 0.0167, 0.0167, 0.0167, 0.0167, 0.0167, 0.0167}},
        {"kp_FOL", {0.0105, 0.0105, 0.0167, 0.0167, 0.0167, 0.0167, 0.0167, 0.0167}},
        {"Anschlussleistung", {4.6, 4.6, 8.6, 8.6, 8.6, 8.6, 8.6, 8.6}},
        {"Stromaufnahme_max", {7.9, 7.9, 14.5, 14.5, 14.5, 14.5, 14.5, 14.5}},
        {"Spannung", {"3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400"}},
        {"Frequenz", {50, 50, 50, 50, 50, 50, 50, 50}},
        {"G_Gesamt", {912, 919, 1196, 1215, 1206, 1225, 1225, 1244}},
        {"G_SD_aussen", {82, 82, 110, 110, 110, 110, 110, 110}},
        {"G_SD_innen", {53, 53, 80, 80, 80, 80, 80, 80}},
        {"Wasserinhalt_Register", {12.2, 15.2, 19.1, 25.5, 23.4, 29.8, 29.8, 36.2}},
        {"Wasserinhalt_Register_Heizen", {4.6, 7.6, 7.4, 7.4, 11.7, 11.7, 18.1, 18.1}},
        {"Wasserinhalt_Register_Kuehlen", {7.6, 7.6, 11.7, 18.1, 11.7, 18.1, 11.7, 18.1}},
        {"Wandabstand_max", {11, 11, 14, 14, 14, 14, 14, 14}},
        {"Wandabstand_min", {6, 6, 7, 7, 7, 7, 7, 7}},
        {"Geraeteabstand_max", {22, 22, 28, 28, 28, 28, 28, 28}},
        {"Geraeteabstand_min", {11, 11, 13, 13, 13, 13, 13, 13}}
    }

    ' Index, eine neue Zeile pro Index!
    ' Tragen Sie hier alle Indizes ein, die verwendet werden sollen (Untermenge aus "PRODUCT_DATA.xls")
    Private Shared oIndexEntries As IndexEntry() = {New IndexEntry(0, EGeraeteGroessen.GROESSE_6, ERueckwaermzahl.GROESSE_RX, ERegisterTyp.TYP_B, ERegisterTyp.TYP_C),
                                                    New IndexEntry(1, EGeraeteGroessen.GROESSE_6, ERueckwaermzahl.GROESSE_RX, ERegisterTyp.TYP_C, ERegisterTyp.TYP_C),
                                                    New IndexEntry(2, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_RX, ERegisterTyp.TYP_B, ERegisterTyp.TYP_C),
                                                    New IndexEntry(3, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_RX, ERegisterTyp.TYP_B, ERegisterTyp.TYP_D),
                                                    New IndexEntry(4, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_RX, ERegisterTyp.TYP_C, ERegisterTyp.TYP_C),
                                                    New IndexEntry(5, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_RX, ERegisterTyp.TYP_C, ERegisterTyp.TYP_D),
                                                    New IndexEntry(6, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_RX, ERegisterTyp.TYP_D, ERegisterTyp.TYP_C),
                                                    New IndexEntry(7, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_RX, ERegisterTyp.TYP_D, ERegisterTyp.TYP_D)}

    ''' <summary>
    ''' Konstruktor
    ''' </summary>
    ''' <param name="i_nGeraeteGroesse"></param>
    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, i_nRWZahl As ERueckwaermzahl, i_nRegisterTyp As ERegisterTyp, i_nRegisterTyp2 As ERegisterTyp)
        ' The four arguments go unchanged to the base constructor. Only the eight combinations in
        ' oIndexEntries give a usable column, and every one of them uses GROESSE_RX, so any other
        ' value makes each later Value call throw.
        MyBase.New(i_nGeraeteGroesse, i_nRWZahl, i_nRegisterTyp, i_nRegisterTyp2)
    End Sub

    ''' <summary>
    ''' 2. Index
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Index2 As Integer Implements IData.Index2
        Get
            ' Always returns -1, and the setter discards its value, so a second index has no
            ' effect on lookups here.
            Return (-1)
        End Get
        Set(value As Integer)
        End Set
    End Property

    ''' <summary>
    ''' Werte aus 'PRODUCT_DATA.xls' laden
    ''' </summary>
    ''' <param name="i_strValue">Wert</param>
    ''' <returns></returns>
    Public Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        ' Index ermitteln
        Dim nIndex As Integer

        ' The Try covers both the column search and the read. A combination without a column and
        ' an unknown parameter name therefore both leave as one new Exception carrying the name,
        ' the index and only the original message.
        Try
            ' Worked example: GROESSE_9, GROESSE_RX, TYP_C, TYP_D matches entry 5. A size-6 unit
            ' with TYP_D in either register slot matches nothing, so GetIndex gives -1 and the
            ' read below throws, reported as Index:'-1'.
            nIndex = CFDataRHC.GetIndex(m_eGeraeteGroesse, m_eRWZahl, m_eRegisterTyp, m_eRegisterTyp2)
            ' For column 5, "Wasserinhalt_Register" yields 29.8, the sum of
            ' "Wasserinhalt_Register_Heizen" (11.7) and "Wasserinhalt_Register_Kuehlen" (18.1).
            ' The table keeps that sum in every column, so a change to either part must be matched
            ' in the total.
            Return CFDataRHC.dicValues.Item(i_strValue)(nIndex)

        Catch oExc As Exception
            ' Exception mit zusätzlichen Infos weitergeben
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, oExc.Message))
        End Try
    End Function

    ''' <summary>
    ''' Werte aus 'PRODUCT_DATA.xls' laden (als Double)
    ''' </summary>
    ''' <param name="i_strValue">Wert</param>
    ''' <returns></returns>
    Public Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        ' Numeric entries convert directly, so "Frequenz" gives 50.0. The text rows "Gtyp" and
        ' "Spannung" make the cast throw, and that exception is not wrapped by Value.
        Return CType(Me.Value(i_strValue), Double)
    End Function

    ''' <summary>
    ''' Ermittelt den Index auf Basis der übergebenen Gerätegröße, Rückwärmezahl und Registertypen
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eRWZahl As ERueckwaermzahl, ByVal i_eRegisterTyp As ERegisterTyp, ByVal i_eRegisterTyp2 As ERegisterTyp) As Integer
        ' The first match in array order wins, and all four parts must be equal.
        For Each oEntry As IndexEntry In oIndexEntries
            ' Entries 5 and 6 differ only by swapped register types. Entry 5 gives heating water
            ' volume 11.7 and cooling 18.1, and entry 6 gives the reverse, so the order of the two
            ' register arguments matters.
            If oEntry.eGeraeteGroesse = i_eGeraeteGroesse And
               oEntry.eRWZahl = i_eRWZahl And
               oEntry.eRegisterTyp = i_eRegisterTyp And
               oEntry.eRegisterTyp2 = i_eRegisterTyp2 Then

                ' nIndex, not the position in oIndexEntries, selects the column, so it must agree
                ' with the column order of every dicValues row.
                Return oEntry.nIndex
            End If
        Next
        ' -1 signals that no combination matched; it is not a valid column.
        Return (-1)
    End Function
End Class
