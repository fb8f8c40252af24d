' Supplies fixed technical values for six device variants, chosen by the size and register type
' from the base class. dicValues stores one row per key with six columns. oIndexEntries names the
' size and register pair behind each column. Value asks GetIndex for the instance's column and
' reads that cell, wrapping any lookup failure in a new exception.
Option Explicit On
Option Strict On
Option Infer Off
Imports System.Collections.Generic

Public Class CFDataPVH
    Inherits CFDataProcessVent
    Implements IData


    ''' <summary>
    ''' Stores the pair without validation; a pair with no entry, such as TYP_D, fails on the first
    ''' Value call.
    ''' </summary>
    Public Sub New(ByVal i_nGeraeteGroesse As EGeraeteGroessen, ByVal i_nRegisterTyp As ERegisterTyp)

        MyBase.new(i_nGeraeteGroesse, i_nRegisterTyp)
    End Sub

#Region "Eigenschaften"

    ''' <summary>
    ''' Reads always give -1 and writes are ignored.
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
    ''' Columns 0 to 2 are GROESSE_SV with TYP_A, TYP_B and TYP_C, and columns 3 to 5 are GROESSE_HV
    ''' in the same order. Every row must keep six elements, or later columns go out of range. The
    ''' dictionary is public and shared, so edits reach every instance.
    ''' </summary>
    Public Shared dicValues As New Dictionary(Of String, Object()) From {
        {"Gtyp_AS", New Object() {"PVH-10A-SV-AS", "PVH-10B-SV-AS", "PVH-10C-SV-AS", "PVH-10A-HV-AS", "PVH-10B-HV-AS", "PVH-10C-HV-AS"}},
        {"Gtyp_AH", New Object() {"PVH-10A-SV-AH", "PVH-10B-SV-AH", "PVH-10C-SV-AH", "PVH-10A-HV-AH", "PVH-10B-HV-AH", "PVH-10C-HV-AH"}},
        {"V_Nenn", New Object() {10000, 10000, 10000, 12000, 12000, 12000}},
        {"V_min", New Object() {4000, 4000, 4000, 4000, 4000, 4000}},
        {"V_max", New Object() {12000, 12000, 12000, 12000, 12000, 12000}},
        {"RWZ_Nom", New Object() {0.61, 0.61, 0.61, 0.61, 0.61, 0.61}},
        {"RWZ_Ref", New Object() {0.75, 0.75, 0.75, 0.75, 0.75, 0.75}},
        {"Pel_Nom_ges", New Object() {2.04, 2.09, 2.3, 3.47, 3.55, 3.87}},
        {"Pel_ZUL_Nom", New Object() {1990, 2040, 2250, 3420, 3500, 3820}},
        {"dp_ZUL_Max_Optionen", New Object() {530, 520, 460, 760, 740, 670}},
        {"ke", New Object() {4.1, 4.1, 4.1, 4.9, 4.9, 4.9}},
        {"Pel_reg", New Object() {50, 50, 50, 50, 50, 50}},
        {"Lp_AUL_Nom", New Object() {71, 71, 71, 78, 78, 78}},
        {"ED_SD_AUL", New Object() {0, 0, 0, 0, 0, 0}},
        {"Lp_ZUL_Nom", New Object() {66, 66, 66, 74, 74, 74}},
        {"ED_SD_ZUL", New Object() {0, 0, 0, 0, 0, 0}},
        {"Lp_ZUL_Option_Nom", New Object() {75, 75, 75, 81, 81, 81}},
        {"ED_SD_Option_ZUL", New Object() {0, 0, 0, 0, 0, 0}},
        {"kp_ZUL", New Object() {0.0105, 0.0105, 0.0105, 0.0167, 0.0167, 0.0167}},
        {"Anschlussleistung", New Object() {4.8, 4.8, 4.8, 8.2, 8.2, 8.2}},
        {"Stromaufnahme_max", New Object() {7.8, 7.8, 7.8, 13, 13, 13}},
        {"Spannung", New Object() {"3x400", "3x400", "3x400", "3x400", "3x400", "3x400"}},
        {"Frequenz", New Object() {50, 50, 50, 50, 50, 50}},
        {"G_Gesamt", New Object() {1689, 1689, 1699, 1689, 1689, 1699}},
        {"Wasserinhalt_Register", New Object() {7.4, 7.4, 12.4, 7.4, 7.4, 12.4}}
    }

    ''' <summary>
    ''' Only TYP_A, TYP_B and TYP_C appear here. The nIndex values must match the column positions
    ''' in dicValues, because GetIndex returns them unchanged.
    ''' </summary>
    Private Shared oIndexEntries As IndexEntry() = {
        New IndexEntry(0, EGeraeteGroessen.GROESSE_SV, ERegisterTyp.TYP_A),
        New IndexEntry(1, EGeraeteGroessen.GROESSE_SV, ERegisterTyp.TYP_B),
        New IndexEntry(2, EGeraeteGroessen.GROESSE_SV, ERegisterTyp.TYP_C),
        New IndexEntry(3, EGeraeteGroessen.GROESSE_HV, ERegisterTyp.TYP_A),
        New IndexEntry(4, EGeraeteGroessen.GROESSE_HV, ERegisterTyp.TYP_B),
        New IndexEntry(5, EGeraeteGroessen.GROESSE_HV, ERegisterTyp.TYP_C)
    }

    ''' <summary>
    ''' With GROESSE_HV and TYP_B, GetIndex returns 4, so Pel_ZUL_Nom gives 3500, Pel_Nom_ges 3.55
    ''' and G_Gesamt 1689.
    ''' </summary>
    Public Function Value(ByVal i_strValue As String) As Object Implements IData.Value
        Dim i As Integer ' Index bestimmen

        Try
            i = GetIndex(m_eGeraeteGroesse, m_eRegisterTyp)
            Return dicValues.Item(i_strValue)(i)
        Catch exc As Exception
            ' The rethrown exception carries the key, the index used and the inner message, but
            ' not the original exception type.
            Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, i, exc.Message))
        End Try
    End Function

    ''' <summary>
    ''' Works for numeric rows only; Gtyp_AS, Gtyp_AH and Spannung hold text that CDbl rejects.
    ''' </summary>
    Public Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
        Return CDbl(Me.Value(i_strValue))
    End Function

    ''' <summary>
    ''' Public and shared, so a caller can test a pair for -1 before building an instance. It
    ''' returns the first matching entry's index.
    ''' </summary>
    Public Shared Function GetIndex(ByVal i_eGeraeteGroesse As EGeraeteGroessen, ByVal i_eRegisterTyp As ERegisterTyp) As Integer
        For Each index As IndexEntry In oIndexEntries
            If (index.eGeraeteGroesse = i_eGeraeteGroesse And index.eRegisterTyp = i_eRegisterTyp) Then
                Return index.nIndex
            End If
        Next
        Return -1
    End Function

#End Region

End Class
