' Supplies fixed technical values for four device variants, selected by size, ERueckwaermzahl and
' register type held in the base class. dicValues holds one row per key with four columns.
' oIndexEntries maps each field triple to a column. GetIndex finds that column for the instance's
' fields, and Value reads the matching cell from the requested row.
Option Explicit On
Option Strict On
Option Infer Off
Imports System.Collections.Generic
''' -----------------------------------------------------------------------------
''' Project	 : BMHK.CFData
''' Class	 : CFDataLKW
''' 
''' -----------------------------------------------------------------------------
''' <summary>
''' Hier werden alle Daten zusammengefasst, die aus dem HPast-File übernommen werden können.
''' Eine Erweiterung der Datenbasis besteht aus einer Erweiterung der verfügbaren Eigenschaften,
''' sowie einer neuen Spalte der Klasse Value.
''' </summary>
''' -----------------------------------------------------------------------------
Public Class CFDataLKW
    Inherits CFDataRoofVent
    Implements IData

#Region "Konstruktoren"

    ''' <summary>
    ''' Passes the three selectors to the base class without checking them. A triple missing from
    ''' oIndexEntries surfaces only when Value is called.
    ''' </summary>
    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nRWZahl As ERueckwaermzahl, ByVal i_nRegisterTyp As ERegisterTyp)

        MyBase.new(i_nGeraeteGroesse, i_nRWZahl, i_nRegisterTyp)
    End Sub

#End Region

#Region "Eigenschaften"

    ''' <summary>
    ''' Reads always give -1 and writes are ignored, so no second index is carried.
    ''' </summary>
    Public Property Index2() As Integer Implements IData.Index2
        Get
            Return -1
        End Get

        Set(ByVal Value As Integer)
            Exit Property
        End Set
    End Property

#End Region


#Region "Methoden"

    ''' <summary>
    ''' Columns 0 to 3 follow oIndexEntries: size 9 with TYP_C, then TYP_D, then size 11 with TYP_C,
    ''' then TYP_D. Every row must keep four elements. A shorter row makes Value fail only for the
    ''' later columns. Literals such as 6.0 are boxed as Double and literals such as 1698 as
    ''' Integer.
    ''' </summary>
    Public Shared dicValues As New Dictionary(Of String, Object()) From {
        {"Gtyp", New Object() {"LKW-9C", "LKW-9D", "LKW-11C", "LKW-11D"}},
        {"V_Nenn", New Object() {7650, 7650, 10500, 10500}},
        {"Ausblasdurchmesser", New Object() {0.628, 0.628, 0.628, 0.628}},
        {"V_min", New Object() {5000, 5000, 5000, 5000}},
        {"RWZ_Nom", New Object() {0.63, 0.63, 0.57, 0.57}},
        {"RWZ_Ref", New Object() {0.63, 0.63, 0.63, 0.63}},
        {"Pel_Nom_ges", New Object() {6.0, 6.0, 8.8, 8.8}},
        {"Pel_ZUL_Nom", New Object() {1698, 1698, 2921, 3083}},
        {"dp_SD_AUL", New Object() {0, 0, 0, 0}},
        {"dp_SD_ZUL", New Object() {0, 0, 0, 0}},
        {"dp_ZUL_Max_Optionen", New Object() {340, 340, 210, 160}},
        {"Pel_FOL_Nom", New Object() {1698, 1698, 3149, 3149}},
        {"dp_SD_ABL", New Object() {0, 0, 0, 0}},
        {"dp_SD_FOL", New Object() {0, 0, 0, 0}},
        {"dp_FOL_Max_Optionen", New Object() {400, 400, 220, 220}},
        {"ke", New Object() {2.39, 2.39, 3.31, 3.31}},
        {"Pel_reg", New Object() {50, 50, 50, 50}},
        {"BeaufschlagteFlaeche_Nom", New Object() {748, 748, 1194, 1194}},
        {"Lp_AUL_Nom", New Object() {52, 52, 60, 60}},
        {"ED_SD_AUL", New Object() {0, 0, 0, 0}},
        {"Lp_ABL_Nom", New Object() {49, 49, 60, 60}},
        {"ED_SD_ABL", New Object() {0, 0, 0, 0}},
        {"Lp_ZUL_Nom", New Object() {57, 57, 68, 68}},
        {"ED_SD_ZUL", New Object() {0, 0, 0, 0}},
        {"Lp_FOL_Nom", New Object() {66, 66, 74, 74}},
        {"ED_SD_FOL", New Object() {0, 0, 0, 0}},
        {"kp_ZUL", New Object() {0, 0, 0, 0}},
        {"kp_FOL", New Object() {0, 0, 0, 0}},
        {"Anschlussleistung", New Object() {6.0, 6.0, 8.8, 8.8}},
        {"Stromaufnahme_max", New Object() {13.0, 13.0, 26.0, 26.0}},
        {"Spannung", New Object() {"3x400", "3x400", "3x400", "3x400"}},
        {"Frequenz", New Object() {50, 50, 50, 50}},
        {"G_Gesamt", New Object() {800, 819, 913, 932}},
        {"G_SD_aussen", New Object() {0, 0, 0, 0}},
        {"G_SD_innen", New Object() {0, 0, 0, 0}},
        {"Wasserinhalt_Register", New Object() {9.4, 14.2, 9.4, 14.2}},
        {"Wandabstand_max", New Object() {14, 14, 16, 16}},
        {"Wandabstand_min", New Object() {7, 7, 8, 8}},
        {"Geraeteabstand_max", New Object() {28, 28, 31, 31}},
        {"Geraeteabstand_min", New Object() {13, 13, 16, 16}}
    }

    ''' <summary>
    ''' Every entry uses GROESSE_K1, so an instance built with any other ERueckwaermzahl matches
    ''' nothing and Value fails for every key.
    ''' </summary>
    Private Shared oIndexEntries As IndexEntry() = {
        New IndexEntry(0, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_C),
        New IndexEntry(1, EGeraeteGroessen.GROESSE_9, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_D),
        New IndexEntry(2, EGeraeteGroessen.GROESSE_11, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_C),
        New IndexEntry(3, EGeraeteGroessen.GROESSE_11, ERueckwaermzahl.GROESSE_K1, ERegisterTyp.TYP_D)
    }

    ''' <summary>
    ''' With GROESSE_11, GROESSE_K1 and TYP_D, GetIndex returns 3, so V_Nenn gives 10500,
    ''' Pel_ZUL_Nom 3083 and G_Gesamt 932. The same size with TYP_C gives column 2 and 2921 for
    ''' Pel_ZUL_Nom.
    ''' </summary>
    Public Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        Dim i As Integer ' Index bestimmen

        Try
            i = GetIndex(m_eGeraeteGroesse, m_eRWZahl, m_eRegisterTyp)
            ' A missing key throws KeyNotFoundException, and an index of -1 throws
            ' IndexOutOfRangeException; both are caught below.
            Return dicValues.Item(i_strValue)(i)
        Catch exc As Exception
            ' Only the original message survives, together with the key and the index used, which
            ' is -1 when no entry matched.
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, i, exc.Message))
        End Try
    End Function

    ''' <summary>
    ''' Use it only for numeric keys; text cells such as Gtyp or Spannung make CDbl throw.
    ''' </summary>
    Public Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        Return CDbl(Me.Value(i_strValue))
    End Function


    ''' <summary>
    ''' Unlike the KG and RG versions, this one is private. It compares all three fields with And,
    ''' which evaluates every comparison, and returns the first matching index or -1.
    ''' </summary>
    Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eRWZahl As ERueckwaermzahl, ByVal i_eRegisterTyp As ERegisterTyp) As Integer
        For Each index As IndexEntry In oIndexEntries
            If (index.eGeraeteGroesse = i_eGeraeteGroesse And index.eRWZahl = i_eRWZahl And index.eRegisterTyp = i_eRegisterTyp) Then
                Return index.nIndex
            End If
        Next
        Return -1
    End Function

#End Region

End Class
