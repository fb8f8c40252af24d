''' <summary>
''' Supplies fixed technical data for one configured RP unit, selected by device size and heat pump
''' type. dicValues holds one Object array per key with one column per variant, and oIndexEntries
''' says which size/type pair owns which column. GetIndex finds that column by a linear scan. Value
''' reads the inherited size and type fields, looks up the column on every call and returns the
''' entry under the requested key. ValueDbl converts that entry to Double, Index2 is a fixed stub,
''' and gaps in the table hold NIM, so numeric readers must expect NaN.
''' </summary>
Public Class CFDataRP
    Inherits CFDataRoofVent
    Implements IData

    '############################################################################
    ' Definitions of special data values...
    ' Workaround for FalseValue resulting...
    Public Const NIM As Double = Double.NaN
    ''' <summary>
    ''' FEHLT is 0.0, so an entry written with it reads back exactly like a genuine zero. NIM is
    ''' NaN, which compares unequal even to itself and must be tested with Double.IsNaN; it appears
    ''' in Anlaufstrom_WP and Registerinhalt_Verdampfer for the first four columns.
    ''' </summary>
    Public Const FEHLT As Double = 0

#Region " Daten Dictionary "
    ''' <summary>
    ''' Konstante Daten (Temperaturen)
    ''' </summary>
    ''' <remarks>
    ''' Some Values Needed Sorting by WP Type, Name existing WP Types as Array first...
    ''' From that Array Create a Getter Function.
    ''' </remarks>
    Public Shared dicValues As New Dictionary(Of String, Object())() From {
            {"Gtyp", New Object() {"RP-6-J", "RP-6-L", "RP-9-L", "RP-9-N", "RP-6-P", "RP-9-P", "RP-9-Q", "RP-6-P (SH33)", "RP-9-P (SH56)"}},
            {"V_Nenn", New Object() {5500, 5500, 8000, 8000, 5500, 8000, 8000, 5500, 8000}},
            {"Ausblasdurchmesser", New Object() {0.5, 0.5, 0.628, 0.628, 0.5, 0.628, 0.628, 0.5, 0.628}},
            {"V_min", New Object() {3100, 3100, 5000, 5000, 3100, 5000, 5000, 3100, 5000}},
            {"RWZ_Nom", New Object() {0.77, 0.77, 0.78, 0.78, 0.77, 0.78, 0.78, 0.77, 0.78}},
            {"RWZ_Ref", New Object() {0.75, 0.75, 0.75, 0.75, 89, 90, 90, 89, 90}},
            {"Anzahl_WP", New Object() {1, 1, 1, 1, 1, 1, 2, 1, 1}},             ' 26.09.2013 Phase II #4990
            {"Text_Anzahl_WP", New Object() {"", "", "", "", "", "", "2x", "", ""}},             ' 26.09.2013 Phase II #4990
            {"Pel_Nom_ges", New Object() {2.34, 2.34, 3.69, 3.69, 2.27, 3.61, 3.61, 2.27, 3.61}},
            {"Pel_ZUL_Nom", New Object() {1161, 1161, 1844, 1844, 1139, 1917, 1917, 1139, 1917}},
            {"dp_SD_AUL", New Object() {10, 10, 10, 10, 10, 10, 10, 10, 10}},
            {"dp_SD_ZUL", New Object() {22, 22, 26, 26, 22, 26, 26, 22, 26}},
            {"dp_ZUL_Max_Optionen", New Object() {140, 140, 290, 290, 150, 270, 270, 150, 270}},
            {"Pel_FOL_Nom", New Object() {1032, 1032, 1594, 1594, 1032, 1594, 1594, 1032, 1594}},
            {"dp_SD_ABL", New Object() {0, 0, 0, 0, 0, 0, 0, 0, 0}},
            {"dp_SD_FOL", New Object() {50, 50, 53, 53, 50, 53, 53, 50, 53}},
            {"dp_FOL_Max_Optionen", New Object() {190, 190, 300, 300, 190, 300, 300, 190, 300}},
            {"ke", New Object() {2.2, 2.2, 3.8, 3.8, 2.2, 3.8, 3.8, 2.2, 3.8}},
            {"Pel_reg", New Object() {150, 150, 150, 250, 100, 100, 100, 100, 100}},
            {"BeaufschlagteFlaeche_Nom", New Object() {480, 480, 797, 797, 480, 797, 797, 480, 797}},
            {"Lp_AUL_Nom", New Object() {44, 44, 43, 43, 44, 43, 43, 44, 43}},
            {"ED_SD_AUL", New Object() {3, 3, 3, 3, 3, 3, 3, 3, 3}},
            {"Lp_ABL_Nom", New Object() {44, 44, 42, 42, 44, 42, 42, 44, 42}},
            {"ED_SD_ABL", New Object() {2, 2, 2, 2, 2, 2, 2, 2, 2}},
            {"Lp_ZUL_Nom", New Object() {52, 52, 52, 52, 52, 52, 52, 52, 52}},
            {"ED_SD_ZUL", New Object() {15, 15, 15, 15, 15, 15, 15, 15, 15}},
            {"Lp_FOL_Nom", New Object() {56, 56, 55, 55, 56, 55, 55, 56, 55}},
            {"ED_SD_FOL", New Object() {11, 11, 11, 11, 11, 11, 11, 11, 11}},
            {"kp_ZUL", New Object() {0.0105, 0.0105, 0.0167, 0.0167, 0.0105, 0.0167, 0.0167, 0.0105, 0.0167}},           ' 14.02.2014 Phase II #5113
            {"kp_FOL", New Object() {0.0105, 0.0105, 0.0167, 0.0167, 0.0105, 0.0167, 0.0167, 0.0105, 0.0167}},
            {"Schalldruckpegel_WP", New Object() {59, 63, 63, 67, 59, 59, 63, 60, 67}},          ' Phase II #5119 only used at CDialogSchalldruck.vb
            {"Anschlussleistung", New Object() {4.3, 4.3, 8.4, 8.4, 4.2, 8.2, 8.2, 4.2, 8.2}},
            {"Stromaufnahme_max", New Object() {7.1, 7.1, 14.1, 14.1, 7.1, 13.7, 13.7, 7.1, 13.7}},
            {"Anschlussleistung_WP", New Object() {16.5, 20.6, 20.6, 34.0, 16.8, 16.8, 15.9, 15.9, 28.4}},      ' 26.09.2013 Phase II #4990
            {"Stromaufnahme_max_WP", New Object() {26.4, 33.1, 33.1, 54.5, 26.9, 26.9, 25.5, 25.5, 45.5}},
            {"Anlaufstrom_WP", New Object() {NIM, NIM, NIM, NIM, 5.9, 5.9, 5.9, 5.9, 11.8}},
            {"Spannung", New Object() {"3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400"}},
            {"Frequenz", New Object() {50, 50, 50, 50, 50, 50, 50, 50, 50}},
            {"G_Gesamt", New Object() {911, 911, 1195, 1200, 905, 1192, 1193, 905, 1192}},
            {"G_SD_aussen", New Object() {82, 82, 110, 110, 82, 110, 110, 82, 110}},
            {"G_SD_innen", New Object() {53, 53, 80, 80, 53, 80, 80, 53, 80}},
            {"G_WP", New Object() {227, 277, 277, 430, 255, 255, 215, 215, 305}},
            {"G_Kaeltemittel", New Object() {11, 13, 13, 22, 11.4, 11.4, 8.5, 8.5, 11.4}},
            {"Typ_Kaeltemittel", New Object() {"R410A", "R410A", "R410A", "R410A", "R32", "R32", "R32", "R32", "R32"}},     ' Phase II #4987
            {"kT", New Object() {-0.1, -0.1, -0.9, -0.9, -3.4, -3.4, -3.26, -3.4, -3.4}},
            {"AT", New Object() {0.081429, 0.081429, 0.085714, 0.085714, 0.096857, 0.096857, 0.094286, 0.096857, 0.096857}},
            {"BT", New Object() {0.316667, 0.316667, 0.3, 0.3, 0.431667, 0.431667, 0.366667, 0.431667, 0.431667}},
            {"kx", New Object() {-1.7, -1.7, -0.9, -0.9, -3.4, -3.4, -1.42, -3.4, -3.4}},
            {"Ax", New Object() {0.089762, 0.089762, 0.074781, 0.074781, 0.099401, 0.099401, 0.077902, 0.099401, 0.099401}},
            {"Bx", New Object() {0.192145, 0.192145, 0.172166, 0.172166, 0.243327, 0.243327, 0.19184, 0.243327, 0.243327}},
            {"Registerinhalt_Verdampfer", New Object() {NIM, NIM, NIM, NIM, 9.5, 17, 17, 9.5, 17}},
            {"Wandabstand_max", New Object() {11, 11, 14, 14, 11, 14, 14, 11, 14}},
            {"Wandabstand_min", New Object() {6, 6, 7, 7, 6, 7, 7, 6, 7}},
            {"Geraeteabstand_max", New Object() {22, 22, 28, 28, 22, 28, 28, 22, 28}},
            {"Geraeteabstand_min", New Object() {11, 11, 13, 13, 11, 13, 13, 11, 13}}
        }
#End Region

#Region " Index Table "
    ''' <summary>
    ''' The same type letter can occur under both sizes (L owns columns 1 and 2), so size and type
    ''' must both match. Example: size 9 with TYP_Q_BG9 gives column 6, the only column where
    ''' Anzahl_WP is 2 and Text_Anzahl_WP is "2x"; size 6 with TYP_N has no entry, so Value fails.
    ''' </summary>
    Private Shared oIndexEntries() As IndexEntry = {
        New IndexEntry(0, EGeraeteGroessen.GROESSE_6, EWPTyp.TYP_J),
        New IndexEntry(1, EGeraeteGroessen.GROESSE_6, EWPTyp.TYP_L),
        New IndexEntry(2, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_L),
        New IndexEntry(3, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_N),
        New IndexEntry(4, EGeraeteGroessen.GROESSE_6, EWPTyp.TYP_P_BG6),
        New IndexEntry(5, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_P_BG9),
        New IndexEntry(6, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_Q_BG9),
        New IndexEntry(7, EGeraeteGroessen.GROESSE_6, EWPTyp.TYP_SH33_BG6),
        New IndexEntry(8, EGeraeteGroessen.GROESSE_9, EWPTyp.TYP_SH56_BG9)
    }
#End Region

#Region " Constructor "
    ''' <summary>
    ''' An OverLoaded Constructor needing also a WP TypeName
    ''' </summary>
    ''' <param name="i_nGeraeteGroesse"></param>
    ''' <param name="i_nWPTyp"></param>
    ''' <remarks></remarks>
    Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen,
            ByVal i_nWPTyp As EWPTyp)
        ' Only size and heat pump type reach the base class; Value reads them back through
        ' m_eGeraeteGroesse and m_eWPTyp.
        MyBase.New(i_nGeraeteGroesse, i_nWPTyp)
    End Sub
#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Nicht benötigtes Interfaceproperty überschreiben 'Not Support'
    ''' </summary>
    ''' <remarks></remarks>
    Public Property Index2() As Integer Implements IData.Index2
        Get
            ' The getter always yields -1 and the setter discards its argument, so this data set
            ' offers no second index.
            Return -1
        End Get
        Set(ByVal i_nIndex2 As Integer)
        End Set
    End Property

    ''' <summary>
    ''' Zugriff auf einen konstanten Textwert
    ''' </summary>
    ''' <param name="i_strValue"></param>
    ''' <value></value>
    ''' <returns></returns>
    Public Function Value(ByVal i_strValue As String) As Object Implements IData.Value
            ' Declared outside the Try so the Catch can report it; it holds 0 if the failure
            ' happens before the assignment.
            Dim nIndex As Integer
            Try
                ' The column is recomputed on every call from the current size and type; an
                ' unlisted pair yields -1.
                nIndex = GetIndex(m_eGeraeteGroesse, m_eWPTyp)
                ' An unknown key raises KeyNotFoundException, and -1 raises
                ' IndexOutOfRangeException; both land in the Catch. Entries come back as written:
                ' Integer, Double, String (Typ_Kaeltemittel "R32", Text_Anzahl_WP "" for a single
                ' heat pump) or the NaN of NIM.
                Return dicValues(i_strValue)(nIndex)
            Catch ex As Exception
                ' Every failure is rethrown as a plain Exception whose message carries the key,
                ' the index tried and the original message, for example Index:'-1' for a size/type
                ' pair missing from oIndexEntries.
                Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, ex.Message))
            End Try
    End Function

    ''' <summary>
    ''' Direktzugriff auf einen Konstanten Datenwert, wandelt in Double um.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    Public Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
            ' CDbl turns boxed Integers into Double, and a NIM entry passes through as NaN. Text
            ' entries such as "R410A" or an empty Text_Anzahl_WP cannot be converted and raise
            ' InvalidCastException outside the wrapping done by Value.
            Return CDbl(Value(i_strValue))
    End Function
#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Die Methode kapselt den Zugriff auf den statischen Array "oIndexEntries()".
    ''' </summary>
    ''' <param name="i_eGeraeteGroesse">Angabe der Gerätegröße</param>
    ''' <param name="i_eWPTyp">Angabe des Wärmepumpentyps</param>
    ''' <returns>Ermittelter Index des Arrays "nDaten(,)" oder -1</returns>
    ''' <remarks></remarks>
    Private Overloads Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen,
                                               ByVal i_eWPTyp As EWPTyp) As Integer

        Dim tmpEntry As IndexEntry
        ' Linear scan over the shared table; the first matching entry wins.
        For Each tmpEntry In oIndexEntries
            ' And evaluates both comparisons without short-circuiting; both must hold, so TYP_L
            ' with size 6 gives column 1 and with size 9 gives column 2.
            If tmpEntry.eGeraeteGroesse = i_eGeraeteGroesse And tmpEntry.eWPTyp = i_eWPTyp Then
                ' Returns the column number stored in the entry, not the loop position.
                Return tmpEntry.nIndex
            End If
        Next

        ' No pair matched; the -1 makes the array access in Value fail.
        Return -1

    End Function

#End Region

End Class
