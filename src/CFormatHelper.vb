' Formats numbers for output with a fixed count of decimals, using the current culture's decimal
' separator through String.Format. Callers name either a quantity from EStdFormat or a format from
' EFormat. The quantity overload maps its value to an EFormat and hands over to the second
' overload, which calls the matching F helper.
Option Explicit On

Public Class CFormatHelper

    Public Enum EFormat
        N = 0
        F0 = 1
        F1 = 2
        F2 = 3
        F3 = 4
        E = 5
        DIRECT = 6
    End Enum

    ''' <summary>
    ''' Several names share a value, and that value equals the number of decimals: 0, 1, 2 or 3.
    ''' Members with equal values cannot be told apart at run time.
    ''' </summary>
    Public Enum EStdFormat
        VNenn = 0
        Flaeche = 0
        Qel = 2
        Qel3 = 3
        Strom = 1
        Spannung = 0
        Frequenz = 0
        Abstand = 0
        Abstand1 = 1
        Gewicht = 0
        KaeltemittelMenge = 1
        Wasserinhalt = 1
        Schall = 0
        T_Zuluft = 1
        RF_Zuluft = 1
        T_Aussenluft = 1
        Leistung = 1
        Wassermenge = 0
        Wassermenge1 = 1
        Druckverlust = 0
        Ausblashoehe = 1
        RWZ = 0
        Kondensatmenge = 1
        Vorlauf = 0
        Ruecklauf = 0
        Abgaslaenge = 1
        Gasverbrauch = 2
        AbstandGV = 1
        COP = 2
        EER = 2
    End Enum

    Public Shared Function Format(ByVal i_oValue As Object, ByVal i_eFormat As EStdFormat) As String
        Dim eResultFormat As EFormat

        ' Cases compare values, so every member equal to a listed one takes its branch. For
        ' example, Leistung is 1 like Strom, so 12.345 is formatted with F1 as 12.3, or 12,3 under
        ' a German culture.
        Select Case i_eFormat

            Case EStdFormat.VNenn
                eResultFormat = EFormat.F0
            Case EStdFormat.Qel
                eResultFormat = EFormat.F2
            Case EStdFormat.Qel3
                eResultFormat = EFormat.F3
            Case EStdFormat.Strom
                eResultFormat = EFormat.F1

        End Select
        Return Format(i_oValue, eResultFormat)
    End Function

    Public Shared Function Format(ByVal i_oValue As Object, ByVal i_eFormat As EFormat) As String
        Dim strResult As String = ""

        Select Case i_eFormat

            ' N and DIRECT both use the value's plain string form, with no fixed count of
            ' decimals.
            Case EFormat.N
                strResult = String.Format("{0}", i_oValue)

            Case EFormat.F0
                strResult = F0(i_oValue)

            Case EFormat.F1
                strResult = F1(i_oValue)

            Case EFormat.F2
                strResult = F2(i_oValue)

            Case EFormat.F3
                strResult = F3(i_oValue)

            Case EFormat.E
                strResult = ""

            Case EFormat.DIRECT
                strResult = String.Format("{0}", i_oValue)

        End Select
        Return strResult
    End Function

    ''' <summary>
    ''' Formatierung 
    ''' </summary>
    ''' <returns>Formatierung enstprechend der eingestellten Sprache    für dezimale Trennzeichen (für deutsch ,)</returns>
    Public Overloads Shared Function F0(ByVal i_oValue As Object) As String
        ' f0 rounds to a whole number, so 2.6 becomes 3.
        F0 = String.Format("{0:f0}", i_oValue)
    End Function


    ''' <summary>
    ''' Formatierung
    ''' </summary>
    Public Overloads Shared Function F1(ByVal i_oValue As Object) As String
        F1 = String.Format("{0:f1}", i_oValue)
    End Function

    ''' <summary>
    ''' Formatierung f2
    ''' </summary>
    Public Overloads Shared Function F2(ByVal i_oValue As Object) As String
        F2 = String.Format("{0:f2}", i_oValue)
    End Function


    ''' <summary>
    ''' Formatierung f3
    ''' </summary>
    Public Overloads Shared Function F3(ByVal i_oValue As Object) As String
        F3 = String.Format("{0:f3}", i_oValue)
    End Function

End Class
