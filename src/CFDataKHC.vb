''' <summary>
''' Supplies fixed technical data for one configured KHC unit from the shared dicValues table, where
''' each key maps to an array with one column per unit variant. The constructor passes the size, the
''' RWZ class and the two register types to the base class. Value reads those inherited selector
''' fields and has GetIndex scan oIndexEntries for the entry with exactly that combination. It then
''' uses the returned column number to pick the entry under the requested key. ValueDbl converts
''' that entry to Double, and Index2 is a fixed stub.
''' </summary>
Public Class CFDataKHC
    Inherits CFDataRoofVent
    Implements IData

#Region " Daten Dictionary "
    ''' <summary>
    ''' Konstante Daten (Temperaturen)
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared dicValues As New Dictionary(Of String, Object())() From {
            {"Gtyp", New Object() {"KHC-6AC-K1", "KHC-6BC-K1", "KHC-6CC-K1", "KHC-9AC-K1", "KHC-9AD-K1", "KHC-9BC-K1", "KHC-9BD-K1", "KHC-9CC-K1", "KHC-9CD-K1"}},
            {"V_Nenn", New Object() {7000, 7000, 7000, 10500, 10500, 10500, 10500, 10500, 10500}},
            {"Ausblasdurchmesser", New Object() {0.5, 0.5, 0.5, 0.628, 0.628, 0.628, 0.628, 0.628, 0.628}},
            {"V_min", New Object() {3100, 3100, 3100, 5000, 5000, 5000, 5000, 5000, 5000}},
            {"RWZ_Nom", New Object() {0.57, 0.57, 0.57, 0.57, 0.57, 0.57, 0.57, 0.57, 0.57}},
            {"RWZ_Ref", New Object() {0.75, 0.75, 0.75, 0.75, 0.75, 0.75, 0.75, 0.75, 0.75}},
            {"Pel_Nom_ges", New Object() {3.54, 3.61, 3.72, 6.84, 7.02, 6.91, 7.09, 7.12, 7.3}},
            {"Pel_ZUL_Nom", New Object() {1767, 1835, 1947, 3515, 3689, 3584, 3759, 3794, 3970}},
            {"dp_SD_AUL", New Object() {16, 16, 16, 17, 17, 17, 17, 17, 17}},
            {"dp_SD_ZUL", New Object() {36, 36, 36, 45, 45, 45, 45, 45, 45}},
            {"dp_ZUL_Max_Optionen", New Object() {310, 280, 230, 140, 90, 120, 70, 60, 10}},
            {"Pel_FOL_Nom", New Object() {1721, 1721, 1721, 3277, 3277, 3277, 3277, 3277, 3277}},
            {"dp_SD_ABL", New Object() {0, 0, 0, 0, 0, 0, 0, 0, 0}},
            {"dp_SD_FOL", New Object() {50, 50, 50, 53, 53, 53, 53, 53, 53}},
            {"dp_FOL_Max_Optionen", New Object() {390, 390, 390, 220, 220, 220, 220, 220, 220}},
            {"ke", New Object() {2.39, 2.39, 2.39, 3.31, 3.31, 3.31, 3.31, 3.31, 3.31}},
            {"Pel_reg", New Object() {50, 50, 50, 50, 50, 50, 50, 50, 50}},
            {"BeaufschlagteFlaeche_Nom", New Object() {661, 661, 661, 1194, 1194, 1194, 1194, 1194, 1194}},
            {"Lp_AUL_Nom", New Object() {52, 52, 52, 58, 58, 58, 58, 58, 58}},
            {"ED_SD_AUL", New Object() {3, 3, 3, 3, 3, 3, 3, 3, 3}},
            {"Lp_ABL_Nom", New Object() {52, 52, 52, 58, 58, 58, 58, 58, 58}},
            {"ED_SD_ABL", New Object() {2, 2, 2, 2, 2, 2, 2, 2, 2}},
            {"Lp_ZUL_Nom", New Object() {59, 59, 59, 67, 67, 67, 67, 67, 67}},
            {"ED_SD_ZUL", New Object() {15, 15, 15, 15, 15, 15, 15, 15, 15}},
            {"Lp_FOL_Nom", New Object() {65, 65, 65, 72, 72, 72, 72, 72, 72}},
            {"ED_SD_FOL", New Object() {9, 9, 9, 11, 11, 11, 11, 11, 11}},
            {"kp_ZUL", New Object() {0.005, 0.005, 0.005, 0.008, 0.008, 0.008, 0.008, 0.008, 0.008}},
            {"kp_FOL", New Object() {0.005, 0.005, 0.005, 0.008, 0.008, 0.008, 0.008, 0.008, 0.008}},
            {"Anschlussleistung", New Object() {7.18, 7.18, 7.18, 10.98, 10.98, 10.98, 10.98, 10.98, 10.98}},
            {"Stromaufnahme_max", New Object() {12.02, 12.02, 12.02, 18.02, 18.02, 18.02, 18.02, 18.02, 18.02}},
            {"Spannung", New Object() {"3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400", "3x400"}},
            {"Frequenz", New Object() {50, 50, 50, 50, 50, 50, 50, 50, 50}},
            {"G_Gesamt", New Object() {779, 779, 786, 997, 1016, 997, 1016, 1007, 1026}},
            {"G_SD_aussen", New Object() {82, 82, 82, 110, 110, 110, 110, 110, 110}},
            {"G_SD_innen", New Object() {53, 53, 53, 80, 80, 80, 80, 80, 80}},
            {"Wasserinhalt_Register", New Object() {12.2, 12.2, 15.2, 19.1, 25.5, 19.1, 25.5, 23.4, 29.8}},
            {"Wasserinhalt_Register_Heizen", New Object() {4.6, 4.6, 7.6, 7.4, 7.4, 7.4, 7.4, 11.7, 11.7}},
            {"Wasserinhalt_Register_Kuehlen", New Object() {7.6, 7.6, 7.6, 11.7, 18.1, 11.7, 18.1, 11.7, 18.1}},
            {"Wandabstand_max", New Object() {12, 12, 12, 17, 17, 17, 17, 17, 17}},
            {"Wandabstand_min", New Object() {6, 6, 6, 8, 8, 8, 8, 8, 8}},
            {"Geraeteabstand_max", New Object() {25, 25, 25, 35, 35, 35, 35, 35, 35}},
            {"Geraeteabstand_min", New Object() {12, 12, 12, 16, 16, 16, 16, 16, 16}}
        }
#End Region

#Region " Index Table "
    ''' <summary>
    ''' Maps each selector combination to a column of every dicValues array, given by the first
    ''' constructor argument. GetIndex returns the first match, so a repeated combination further
    ''' down would never be reached. Example: size 9, K1, register A then D gives column 4, so Gtyp
    ''' reads "KHC-9AD-K1" and V_Nenn reads 10500.
    ''' </summary>
    Private Shared oIndexEntries() As IndexEntry = {
        New IndexEntry(0, EGeraeteGroessen.GROESSE_6, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_A, ERegisterTyp.TYP_C),
        New IndexEntry(1, EGeraeteGroessen.GROESSE_6, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_B, ERegisterTyp.TYP_C),
        New IndexEntry(2, EGeraeteGroessen.GROESSE_6, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_C, ERegisterTyp.TYP_C),
        New IndexEntry(3, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_A, ERegisterTyp.TYP_C),
        New IndexEntry(4, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_A, ERegisterTyp.TYP_D),
        New IndexEntry(5, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_B, ERegisterTyp.TYP_C),
        New IndexEntry(6, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_B, ERegisterTyp.TYP_D),
        New IndexEntry(7, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_C, ERegisterTyp.TYP_C),
        New IndexEntry(8, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_C, ERegisterTyp.TYP_D),
        New IndexEntry(9, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_D, ERegisterTyp.TYP_C)
    }
#End Region

#Region " Constructor "
    ''' <summary>
    ''' Benötigt den Gerätebautypen, Rückwärmezahl und Wärmepumpentypen zur Bestimmung
    ''' des internen Arrayindizes.
    ''' </summary>
    ''' <param name="i_nGeraeteGroesse"></param>
    ''' <param name="i_nRWZahl"></param>
    ''' <param name="i_nRegisterTyp"></param>
    ''' <param name="i_nRegisterTyp2"></param>
    ''' <remarks></remarks>
    Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen,
            ByVal i_nRWZahl As ERueckwaermzahl,
            ByVal i_nRegisterTyp As ERegisterTyp,
            ByVal i_nRegisterTyp2 As ERegisterTyp)

        ' The selectors go only to the base class; Value later reads them through the inherited
        ' m_eGeraeteGroesse, m_eRWZahl, m_eRegisterTyp and m_eRegisterTyp2.
        MyBase.New(i_nGeraeteGroesse, i_nRWZahl, i_nRegisterTyp, i_nRegisterTyp2)        ' Basisklasse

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
    ''' Zugriff auf einen konstanten Datenwert.
    ''' </summary>
    ''' <param name="i_strValue"></param>
    ''' <value></value>
    ''' <returns></returns>
    Public Function Value(ByVal i_strValue As String) As Object Implements IData.Value
            ' Declared outside the Try so the Catch can report it; if the failure comes before the
            ' assignment, it still holds the default 0.
            Dim nIndex As Integer
            Try
                ' The column is recomputed from the current selector fields on every call. A
                ' combination missing from oIndexEntries yields -1, which fails on the array
                ' access below.
                nIndex = GetIndex(Me.m_eGeraeteGroesse, m_eRWZahl, m_eRegisterTyp, m_eRegisterTyp2)
                ' The key picks the array and nIndex picks the variant. An unknown key raises
                ' KeyNotFoundException, and -1 or a too-large index raises
                ' IndexOutOfRangeException; both end in the Catch. Entries come back boxed as
                ' written, so V_Nenn is an Integer, Ausblasdurchmesser a Double and Spannung a
                ' String.
                Return dicValues(i_strValue)(nIndex)
            Catch ex As Exception
                ' Any failure becomes a plain Exception whose message names the key, the index
                ' tried and the original message, e.g. "Value('V_Nenn'), Index:'-1', Exc:..." for
                ' an unknown combination; only the message text of the original is carried over.
                Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, ex.Message))
            End Try
    End Function

    ''' <summary>
    ''' Direktzugriff auf einen Konstanten Datenwert, wandelt in Double um.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    Public Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
            ' CType converts numerically, so a boxed Integer such as dp_SD_ZUL 36 becomes 36.0.
            ' Text such as Gtyp or Spannung "3x400" cannot be parsed and raises
            ' InvalidCastException, which is not wrapped like the lookup errors from Value.
            Return CType(Value(i_strValue), Double)
    End Function
#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Search to Table for a Matching Index
    ''' </summary>
    ''' <param name="i_eGeraeteGroesse"></param>
    ''' <returns>Index value in Table or -1 if Index not found.</returns>
    ''' <remarks></remarks>
    Private Overloads Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen,
                                               ByVal i_eRWZahl As ERueckwaermzahl,
                                               ByVal i_eRegisterTyp As ERegisterTyp,
                                               ByVal i_eRegisterTyp2 As ERegisterTyp) As Integer

        Dim IdxEntry As IndexEntry

        ' Linear scan over the shared table, run again for each Value call.
        For Each IdxEntry In oIndexEntries
            ' And evaluates all four comparisons without short-circuiting; every one must match,
            ' so 9/K1/A/C and 9/K1/A/D stay distinct.
            If IdxEntry.eGeraeteGroesse = i_eGeraeteGroesse And IdxEntry.eRWZahl = i_eRWZahl And IdxEntry.eRegisterTyp = i_eRegisterTyp And IdxEntry.eRegisterTyp2 = i_eRegisterTyp2 Then
                ' Returns the stored column number rather than the loop position, so the table
                ' order need not follow the column order.
                Return IdxEntry.nIndex
            End If
        Next

        ' Reached when nothing matches; Value turns the -1 into an out-of-range failure.
        Return -1

    End Function
#End Region

End Class
