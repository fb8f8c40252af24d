' Holds the TopVent register coefficient tables and the lookup that turns a unit size, a nominal
' flow and a register type into a column index for them, plus the heating and cooling register
' classes that read from those tables. The shared constructor fills three shared dictionaries
' once, and each key maps to a 14-element array whose positions are the nIndex values of the
' IndexEntry tables. On each value request a register rounds the given flow to an EVNenn, scans
' the heating or cooling entry table for the first match and reads the key's array at that index.
' A combination with no match gives -1, which is handed to the dictionary as the column.
#Region "Imports"

Imports Milazo.RenteRa.CFIndexDictionaries

#End Region

Public Class CFRegisterBaseTopVent
    Inherits CFRegisterBase

    'Konstanten
    Public Const NOC As Double = Double.NaN ' (Not possible because of Operating Conditions)
    ''' <summary>
    ''' Both markers are NaN, so code cannot tell them apart by value. NaN never compares equal to
    ''' anything, itself included, so a check must use Double.IsNaN, and any formula fed one of them
    ''' yields NaN.
    ''' </summary>
    Public Const NIM As Double = Double.NaN ' (Not implemented)

    ' TopVent Heizregister
    '  Name des Dictionaries: dicHeizen (dicKuehlen für Kühlregister)
    '
    '  Name des Schlüssels in Klammern mit Indexbeschreibung: kKey ("medium","kTH")
    '
    '  Dimension, Inhaltsbeschreibung des Parameters: 
    '   kTH	= Regressionskoeffizient temperaturabhängiger Teil des Daten, 
    '   kFH	= Regressionskoeffizient Daten Offset, 
    '   kVH	= Regressionskoeffizient Volumenfaktor, 
    '   kSH	= Steuergradient für Steuergguete, 
    '   kH 	= Regressionskonstante für Steuergradient, 
    '   medium = Flüssigkeit im Wärmeübergangskreislauf, 
    '   kPH	= Linearer Faktor für druckabhängigen Druckverlust
    '
    Public Shared dicHeizen As CDictDblArray = New CDictDblArray()
    ''' <summary>
    ''' Only columns 5, 12 and 13 hold numbers here; those are three of the six indices
    ''' oIndexEntriesCooling can return, and the other three (2, 8, 9) hold NOC.
    ''' </summary>
    Public Shared dicKuehlen As CDictDblArray = New CDictDblArray()
    ''' <summary>
    ''' Shares the cooling layout and is read through the cooling index table; MaxKondensatMenge
    ''' sits in the same arrays, so it is fetched by key like any coefficient.
    ''' </summary>
    Public Shared dicKondensatMenge As CDictDblArray = New CDictDblArray()

    ''' <summary>
    ''' Runs once before any shared member is first used, so all three dictionaries are filled
    ''' before a register reads them. Every array must keep 14 entries so that indices 0 to 13 from
    ''' the entry tables stay in range, and keys match as exact strings with the suffixes H, K and
    ''' Km.
    ''' </summary>
    Shared Sub New()
        ' Only columns 3 to 5 (size 6, 6000) and 10 to 13 (size 9, 9000) hold numbers, so a 4500
        ' or 7000 flow lands on columns 0 to 2 or 6 to 9 and yields NOC.
        dicHeizen.Add("kTH", {NOC, NOC, NOC, 0.685, 0.55, 0.295, NOC, NOC, NOC, NOC, 0.645, 0.545, 0.27, 0.145})
        dicHeizen.Add("kFH", {NOC, NOC, NOC, 0, 0, -0.0025, NOC, NOC, NOC, NOC, -0.0025, 0, -0.0025, 0})
        dicHeizen.Add("kVH", {NOC, NOC, NOC, 0.3475, 0.4975, 0.7675, NOC, NOC, NOC, NOC, 0.3925, 0.505, 0.7925, 0.9125})
        dicHeizen.Add("kSH", {NOC, NOC, NOC, -0.246666667, -0.353333333, -0.453333333, NOC, NOC, NOC, NOC, -0.286666667, -0.36, -0.466666667, -0.453333333333333})
        dicHeizen.Add("mediumH", {NOC, NOC, NOC, 0, 0, 0, NOC, NOC, NOC, NOC, 0, 0, 0, 0})
        dicHeizen.Add("kH", {NOC, NOC, NOC, -0.95, -1.35, -2, NOC, NOC, NOC, NOC, -0.95, -1.5, -2.01, -2.1})
        dicHeizen.Add("kPH", {NOC, NOC, NOC, 0.0000037, 0.0000032, 0.0000017, NOC, NOC, NOC, NOC, 0.0000014, 0.0000013, 0.0000007, 0.0000004})

        ' Columns 3, 4, 10 and 11 are NIM, but no cooling entry points at them, so lookups never
        ' reach those values.
        dicKuehlen.Add("kTK", {NOC, NOC, NOC, NIM, NIM, 0.408333333, NOC, NOC, NOC, NOC, NIM, NIM, 0.383333333, 0.225})
        dicKuehlen.Add("kFK", {NOC, NOC, NOC, NIM, NIM, 0.055, NOC, NOC, NOC, NOC, NIM, NIM, 0.055, 0.046666667})
        dicKuehlen.Add("kVK", {NOC, NOC, NOC, NIM, NIM, 0.608333333, NOC, NOC, NOC, NOC, NIM, NIM, 0.633333333, 0.8})
        dicKuehlen.Add("kSK", {NOC, NOC, NOC, NIM, NIM, 0.5, NOC, NOC, NOC, NOC, NIM, NIM, 0.533333333, 0.583333333})
        dicKuehlen.Add("mediumK", {NOC, NOC, NOC, NIM, NIM, 0, NOC, NOC, NOC, NOC, NIM, NIM, 0, 0})
        dicKuehlen.Add("kK", {NOC, NOC, NOC, NIM, NIM, -5, NOC, NOC, NOC, NOC, NIM, NIM, -5, -4})
        dicKuehlen.Add("kPK", {NOC, NOC, NOC, NIM, NIM, 0.0000018, NOC, NOC, NOC, NOC, NIM, NIM, 0.00000075, 0.00000045})

        dicKondensatMenge.Add("kTKm", {NOC, NOC, NOC, NIM, NIM, 4.091666667, NOC, NOC, NOC, NOC, NIM, NIM, 6.366666667, 7.708333333})
        dicKondensatMenge.Add("kFKm", {NOC, NOC, NOC, NIM, NIM, 1.21, NOC, NOC, NOC, NOC, NIM, NIM, 1.883333333, 2.268333333})
        dicKondensatMenge.Add("kVKm", {NOC, NOC, NOC, NIM, NIM, -2.791666667, NOC, NOC, NOC, NOC, NIM, NIM, -9.341666667, -4.95})
        dicKondensatMenge.Add("kSKm", {NOC, NOC, NOC, NIM, NIM, -2.333333333, NOC, NOC, NOC, NOC, NIM, NIM, -3.616666667, -3.583333333})
        dicKondensatMenge.Add("mediumKm", {NOC, NOC, NOC, NIM, NIM, 0, NOC, NOC, NOC, NOC, NIM, NIM, 0, 0})
        dicKondensatMenge.Add("kKm", {NOC, NOC, NOC, NIM, NIM, -129, NOC, NOC, NOC, NOC, NIM, NIM, -168, -242})
        dicKondensatMenge.Add("MaxKondensatMenge", {NOC, NOC, NOC, NIM, NIM, 90, NOC, NOC, NOC, NOC, NIM, NIM, 150, 150})

    End Sub


    ''' <summary>
    ''' Ties one column index to a size, flow class and register type; lookups return nIndex, which
    ''' is the array column and not the entry's position in its table.
    ''' </summary>
    Public Structure IndexEntry
        Public nIndex As Integer
        Public eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen
        Public eVNenn As CFDataTopVent.EVNenn
        Public eRegisterTyp As CFDataTopVent.ERegisterTyp
        Public eFanSpeed As CCommon.EFanSpeed


        ''' <summary>
        ''' Every entry in both tables is built with this constructor; fan speed is fixed to Speed2
        ''' and takes no part in the lookups.
        ''' </summary>
        Public Sub New(ByVal i_nIndex As Integer, ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eVNenn As CFDataTopVent.EVNenn, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp)
            nIndex = i_nIndex
            eGeraeteGroesse = i_eGeraeteGroesse
            eVNenn = i_eVNenn
            eRegisterTyp = i_eRegisterTyp
            eFanSpeed = CCommon.EFanSpeed.Speed2
        End Sub
        ''' <summary>
        ''' Sets eVNenn to NONE, a value GetVNennIndex never returns, so an entry built this way can
        ''' never match in GetIndexHeating or GetIndexCooling.
        ''' </summary>
        Public Sub New(ByVal i_nIndex As Integer, ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp, ByVal i_eFanSpeed As CCommon.EFanSpeed)
            nIndex = i_nIndex
            eGeraeteGroesse = i_eGeraeteGroesse
            eVNenn = CFDataTopVent.EVNenn.NONE
            eRegisterTyp = i_eRegisterTyp
            eFanSpeed = i_eFanSpeed
        End Sub

    End Structure

    ' Array erstellen für die Registerbezüge
    '   GRÖSSE	| VNennReg	|  VNennStufe | Registertyp |   Index
    Public Shared oIndexEntriesHeating() As IndexEntry = { _
                        New IndexEntry(0, CFDataTopVent.EGeraeteGroessen.GROESSE_6, CFDataTopVent.EVNenn.VNENN_4500, CFDataTopVent.ERegisterTyp.TYP_A), _
                        New IndexEntry(1, CFDataTopVent.EGeraeteGroessen.GROESSE_6, CFDataTopVent.EVNenn.VNENN_4500, CFDataTopVent.ERegisterTyp.TYP_B), _
                        New IndexEntry(2, CFDataTopVent.EGeraeteGroessen.GROESSE_6, CFDataTopVent.EVNenn.VNENN_4500, CFDataTopVent.ERegisterTyp.TYP_C), _
                        New IndexEntry(3, CFDataTopVent.EGeraeteGroessen.GROESSE_6, CFDataTopVent.EVNenn.VNENN_6000, CFDataTopVent.ERegisterTyp.TYP_A), _
                        New IndexEntry(4, CFDataTopVent.EGeraeteGroessen.GROESSE_6, CFDataTopVent.EVNenn.VNENN_6000, CFDataTopVent.ERegisterTyp.TYP_B), _
                        New IndexEntry(5, CFDataTopVent.EGeraeteGroessen.GROESSE_6, CFDataTopVent.EVNenn.VNENN_6000, CFDataTopVent.ERegisterTyp.TYP_C), _
                        New IndexEntry(6, CFDataTopVent.EGeraeteGroessen.GROESSE_9, CFDataTopVent.EVNenn.VNENN_7000, CFDataTopVent.ERegisterTyp.TYP_A), _
                        New IndexEntry(7, CFDataTopVent.EGeraeteGroessen.GROESSE_9, CFDataTopVent.EVNenn.VNENN_7000, CFDataTopVent.ERegisterTyp.TYP_B), _
                        New IndexEntry(8, CFDataTopVent.EGeraeteGroessen.GROESSE_9, CFDataTopVent.EVNenn.VNENN_7000, CFDataTopVent.ERegisterTyp.TYP_C), _
                        New IndexEntry(9, CFDataTopVent.EGeraeteGroessen.GROESSE_9, CFDataTopVent.EVNenn.VNENN_7000, CFDataTopVent.ERegisterTyp.TYP_D), _
                        New IndexEntry(10, CFDataTopVent.EGeraeteGroessen.GROESSE_9, CFDataTopVent.EVNenn.VNENN_9000, CFDataTopVent.ERegisterTyp.TYP_A), _
                        New IndexEntry(11, CFDataTopVent.EGeraeteGroessen.GROESSE_9, CFDataTopVent.EVNenn.VNENN_9000, CFDataTopVent.ERegisterTyp.TYP_B), _
                        New IndexEntry(12, CFDataTopVent.EGeraeteGroessen.GROESSE_9, CFDataTopVent.EVNenn.VNENN_9000, CFDataTopVent.ERegisterTyp.TYP_C), _
                        New IndexEntry(13, CFDataTopVent.EGeraeteGroessen.GROESSE_9, CFDataTopVent.EVNenn.VNENN_9000, CFDataTopVent.ERegisterTyp.TYP_D) _
                        }

    ''' <summary>
    ''' Holds only TYP_C and TYP_D entries, so a TYP_A or TYP_B cooling request returns -1.
    ''' Positions differ from nIndex here; for example, position 1 carries nIndex 5.
    ''' </summary>
    Public Shared oIndexEntriesCooling() As IndexEntry = { _
                        New IndexEntry(2, CFDataTopVent.EGeraeteGroessen.GROESSE_6, CFDataTopVent.EVNenn.VNENN_4500, CFDataTopVent.ERegisterTyp.TYP_C), _
                        New IndexEntry(5, CFDataTopVent.EGeraeteGroessen.GROESSE_6, CFDataTopVent.EVNenn.VNENN_6000, CFDataTopVent.ERegisterTyp.TYP_C), _
                        New IndexEntry(8, CFDataTopVent.EGeraeteGroessen.GROESSE_9, CFDataTopVent.EVNenn.VNENN_7000, CFDataTopVent.ERegisterTyp.TYP_C), _
                        New IndexEntry(9, CFDataTopVent.EGeraeteGroessen.GROESSE_9, CFDataTopVent.EVNenn.VNENN_7000, CFDataTopVent.ERegisterTyp.TYP_D), _
                        New IndexEntry(12, CFDataTopVent.EGeraeteGroessen.GROESSE_9, CFDataTopVent.EVNenn.VNENN_9000, CFDataTopVent.ERegisterTyp.TYP_C), _
                        New IndexEntry(13, CFDataTopVent.EGeraeteGroessen.GROESSE_9, CFDataTopVent.EVNenn.VNENN_9000, CFDataTopVent.ERegisterTyp.TYP_D) _
                        }

    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData)
        MyBase.New(i_dicResults, i_oData)
    End Sub

    ''' <summary>
    ''' Rounds the flow to a whole number and maps exactly 4500, 6000, 7000 or 9000 to its EVNenn.
    ''' Any other value, such as 5000 or NaN, falls through to the VNENN_4500 default. Math.Round
    ''' rounds halves to even, so 4500.5 still counts as 4500.
    ''' </summary>
    Public Shared Function GetVNennIndex(ByVal i_dblVNenn As Double) As CFDataTopVent.EVNenn

        Dim eVNenn As CFDataTopVent.EVNenn = CFDataTopVent.EVNenn.VNENN_4500

        If (Math.Round(i_dblVNenn, 0) = 4500.0) Then
            eVNenn = CFDataTopVent.EVNenn.VNENN_4500

        ElseIf (Math.Round(i_dblVNenn, 0) = 6000.0) Then
            eVNenn = CFDataTopVent.EVNenn.VNENN_6000

        ElseIf (Math.Round(i_dblVNenn, 0) = 7000.0) Then
            eVNenn = CFDataTopVent.EVNenn.VNENN_7000

        ElseIf (Math.Round(i_dblVNenn, 0) = 9000.0) Then
            eVNenn = CFDataTopVent.EVNenn.VNENN_9000

        Else
        End If

        Return eVNenn

    End Function

    ''' <summary>
    ''' Returns the nIndex of the first entry whose size, flow class and type all match, else -1.
    ''' Example: size 9, flow 9000.3 and TYP_B round to VNENN_9000 and give 11, where kTH reads
    ''' 0.545.
    ''' </summary>
    Public Shared Function GetIndexHeating(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, _
                                           ByVal i_dblVNenn As Double, _
                                           ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp) As Integer

        Dim eVNenn As CFDataTopVent.EVNenn = GetVNennIndex(i_dblVNenn)

        For Each oIndexEntry As IndexEntry In oIndexEntriesHeating
            If oIndexEntry.eGeraeteGroesse = i_eGeraeteGroesse _
                And oIndexEntry.eVNenn = eVNenn _
                And oIndexEntry.eRegisterTyp = i_eRegisterTyp Then
                Return oIndexEntry.nIndex
            End If
        Next oIndexEntry

        Return -1
    End Function

    ''' <summary>
    ''' Runs the same scan over the cooling table. Size 6, flow 6000 and TYP_C give 5, where kTK is
    ''' 0.408333333, while TYP_A at that size and flow returns -1.
    ''' </summary>
    Public Shared Function GetIndexCooling(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, _
                                           ByVal i_dblVNenn As Double, _
                                           ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp) As Integer

        Dim eVNenn As CFDataTopVent.EVNenn = GetVNennIndex(i_dblVNenn)

        For Each oIndexEntry As IndexEntry In oIndexEntriesCooling
            If oIndexEntry.eGeraeteGroesse = i_eGeraeteGroesse _
                And oIndexEntry.eVNenn = eVNenn _
                And oIndexEntry.eRegisterTyp = i_eRegisterTyp Then
                Return oIndexEntry.nIndex
            End If
        Next oIndexEntry

        Return -1
    End Function

End Class

#Region "Registers"

#End Region

#Region "TopVent"

''' <summary>
''' Bound to one size and register type, while the flow comes with each call, so one instance can
''' read coefficients for different flows.
''' </summary>
Public Class CFRegisterTopVentKuehlen
    Inherits CFRegisterCooling

    Protected m_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen
    Protected m_eRegisterTyp As CFDataTopVent.ERegisterTyp

    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData, _
                   ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, _
                   ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp)
        MyBase.New(i_dicResults, i_oData)
        m_eGeraeteGroesse = i_eGeraeteGroesse
        m_eRegisterTyp = i_eRegisterTyp
    End Sub

    ''' <summary>
    ''' Combines the stored size and type with the given flow to find the column, then reads
    ''' i_strKey from dicKuehlen.
    ''' </summary>
    Protected Overrides Function GetValueKuehlen(ByVal i_strKey As String, ByVal i_dblVNenn As Double) As Double
        Return CFRegisterBaseTopVent.dicKuehlen.Value(i_strKey, Me.GetIndex(i_dblVNenn))
    End Function

    ''' <summary>
    ''' Without a flow, returns -1 for every key.
    ''' </summary>
    Protected Overrides Function GetValueKuehlen(ByVal i_strKey As String) As Double
        Dim [global] As Double = -1
        Return [global]
    End Function

    ''' <summary>
    ''' Uses the cooling index table too, so condensate values exist only where a cooling entry
    ''' matches.
    ''' </summary>
    Protected Overrides Function GetValueKondensatMenge(ByVal i_strKey As String, ByVal i_dblVNenn As Double) As Double
        Return CFRegisterBaseTopVent.dicKondensatMenge.Value(i_strKey, Me.GetIndex(i_dblVNenn))
    End Function

    Private Function GetIndex(ByVal i_dblVNenn As Double) As Integer
        Return CFRegisterBaseTopVent.GetIndexCooling(m_eGeraeteGroesse, i_dblVNenn, m_eRegisterTyp)
    End Function

End Class

''' <summary>
''' Mirrors the cooling register, but takes columns from oIndexEntriesHeating and values from
''' dicHeizen.
''' </summary>
Public Class CFRegisterTopVentHeizen
    Inherits CFRegisterHeating

    Protected m_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen
    Protected m_eRegisterTyp As CFDataTopVent.ERegisterTyp

    Public Sub New(ByVal i_dicResults As CDictObject, ByVal i_oData As IData, _
                   ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, _
                   ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp)
        MyBase.New(i_dicResults, i_oData)
        m_eGeraeteGroesse = i_eGeraeteGroesse
        m_eRegisterTyp = i_eRegisterTyp
    End Sub

    Protected Overrides Function GetValueHeizen(ByVal i_strKey As String, ByVal i_dblVNenn As Double) As Double
        Return CFRegisterBaseTopVent.dicHeizen.Value(i_strKey, Me.GetIndex(i_dblVNenn))
    End Function

    ''' <summary>
    ''' Returns -1 for every key, as in the cooling class.
    ''' </summary>
    Protected Overrides Function GetValueHeizen(ByVal i_strKey As String) As Double
        Dim [global] As Double = -1
        Return [global]
    End Function

    Private Function GetIndex(ByVal i_dblVNenn As Double) As Integer
        Return CFRegisterBaseTopVent.GetIndexHeating(m_eGeraeteGroesse, i_dblVNenn, m_eRegisterTyp)
    End Function

End Class

#End Region
