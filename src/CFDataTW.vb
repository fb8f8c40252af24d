''' <summary>
''' Serves catalog values for a second model family in the same way, with six columns chosen by
''' device size and register variant. The size and register live in fields this class declares,
''' while the constructor hands the base class the fixed enum values GROESSE_6 and TYP_A. Value maps
''' the pair to a column through GetIndex and oIndexEntries, reads that position from the named
''' dicValues array, and ValueDbl converts the result to Double.
''' </summary>
Public Class CFDataTW ' Tigerwell Pro
  Inherits CFDataTopVent
  Implements IData

  Public Const NIM As Double = Double.NaN ' NIM
  Public Const FEHLT As Double = 0 ' fehlende Werte

  ''' <summary>
  ''' Declared here with this family's enum types. GetIndex reads these fields, not the size value
  ''' passed to the base constructor.
  ''' </summary>
  Protected m_eGeraeteGroesse As ETW_GeraeteGroessen
  Protected m_eRegister As ETW_Register

  ''' <summary>
  ''' Positions 0 to 5 follow the Gtyp order. Anschlussleistung and Stromaufnahme hold text such as
  ''' "2 x 0.25", so only Value can read them, and ValueDbl throws on them. For example, TW_200 with
  ''' TW_Register_1 maps to column 4, giving V_Nenn 11900 and Gewicht 66.1.
  ''' </summary>
  Public Shared dicValues As New Dictionary(Of String, Object()) From {
      {"Gtyp", New Object() {"TW Pro-150-0", "TW Pro-150-1", "TW Pro-150-2", "TW Pro-200-0", "TW Pro-200-1", "TW Pro-200-2"}},
      {"V_Nenn", New Object() {8500, 7900, 7300, 12800, 11900, 10700}},
      {"Lp_ZUL_Nom", New Object() {65, 64, 62, 66, 65, 63}},
      {"Anschlussleistung", New Object() {"2 x 0.25", "2 x 0.25", "2 x 0.25", "3 x 0.25", "3 x 0.25", "3 x 0.25"}},
      {"Stromaufnahme", New Object() {"2 x 1.3", "2 x 1.3", "2 x 1.3", "3 x 1.3", "3 x 1.3", "3 x 1.3"}},
      {"Spannung", New Object() {"230", "230", "230", "230", "230", "230", "230", "230", "230"}},
      {"Frequenz", New Object() {50, 50, 50, 50, 50, 50, 50, 50, 50}},
      {"Gewicht", New Object() {43.4, 50.5, 53.6, 58.3, 66.1, 69.6}},
      {"Wasserinhalt_Register", New Object() {NIM, 1.6, 2.8, NIM, 2, 3.9}},
      {"Max_Tuerhoehe", New Object() {8, 7.5, 7, 8, 7.5, 7}},
      {"Max_Tuerbreite", New Object() {1.5, 1.5, 1.5, 2, 2, 2}},
      {"Pel_Steuerung", New Object() {0, 0, 0, 0, 0, 0, 0, 0, 0}}
      }

  Protected Structure IndexEntry
    Public nIndex As Integer
    Public eGeraeteGroesse As ETW_GeraeteGroessen
    Public eRegister As ETW_Register

    Public Sub New(ByVal i_nIndex As Integer, _
                   ByVal i_eGeraeteGroesse As ETW_GeraeteGroessen, ByVal i_eRegister As ETW_Register)
      nIndex = i_nIndex
      eGeraeteGroesse = i_eGeraeteGroesse
      eRegister = i_eRegister
    End Sub
  End Structure

  ''' <summary>
  ''' Columns 0 to 2 are size 150 with registers 0 to 2, and columns 3 to 5 are size 200.
  ''' Wasserinhalt_Register is NIM for both register-0 columns.
  ''' </summary>
  Private Shared oIndexEntries As IndexEntry() = {
      New IndexEntry(0, ETW_GeraeteGroessen.TW_150, ETW_Register.TW_Register_0) _
    , New IndexEntry(1, ETW_GeraeteGroessen.TW_150, ETW_Register.TW_Register_1) _
    , New IndexEntry(2, ETW_GeraeteGroessen.TW_150, ETW_Register.TW_Register_2) _
    , New IndexEntry(3, ETW_GeraeteGroessen.TW_200, ETW_Register.TW_Register_0) _
    , New IndexEntry(4, ETW_GeraeteGroessen.TW_200, ETW_Register.TW_Register_1) _
    , New IndexEntry(5, ETW_GeraeteGroessen.TW_200, ETW_Register.TW_Register_2)
  }

  Public Sub New(ByVal i_nGeraeteGroesse As ETW_GeraeteGroessen, ByVal i_nRegister As ETW_Register)
    MyBase.New(EGeraeteGroessen.GROESSE_6, ERegisterTyp.TYP_A)
    m_eGeraeteGroesse = i_nGeraeteGroesse
    m_eRegister = i_nRegister
  End Sub


  Public Overloads Property Index2 As Integer
    Get
      Return m_eFanSpeed
    End Get
    Set(ByVal value As Integer)
      m_eFanSpeed = CType(value, CCommon.EFanSpeed)
    End Set
  End Property

  ''' <summary>
  ''' An unknown key, or an unmatched pair that leaves index -1, ends in a plain Exception whose
  ''' message names the key and the index.
  ''' </summary>
  Public Overloads Function Value(ByVal i_strValue As String) As Object Implements IData.Value
    Dim nIndex As Integer
    Try
      nIndex = GetIndex(m_eGeraeteGroesse, m_eRegister)
      Return dicValues(i_strValue)(nIndex)
    Catch exc As Exception
      Throw New Exception(String.Format("Value('{0}'), Index:'{1}', Exc:{2}", i_strValue, nIndex, exc.Message))
    End Try
  End Function 'Value 

  ''' <summary>
  ''' NIM entries come back as NaN, and text entries throw InvalidCastException outside the Try in
  ''' Value.
  ''' </summary>
  Public Overloads Function ValueDbl(ByVal i_strValue As String) As Double Implements IData.ValueDbl
    Return CDbl(Value(i_strValue))
  End Function 'ValueDbl 


  Private Shared Function GetIndex(ByVal i_eGeraeteGroesse As ETW_GeraeteGroessen, ByVal i_eRegister As ETW_Register) As Integer
    Dim oIdEntry As IndexEntry

    For Each oIdEntry In oIndexEntries
      If (oIdEntry.eGeraeteGroesse = i_eGeraeteGroesse And oIdEntry.eRegister = i_eRegister) Then
        Return oIdEntry.nIndex
      End If
    Next oIdEntry

    Return -1
  End Function ' GetIndex

End Class
