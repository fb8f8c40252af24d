' Binds each fixed device configuration to a calculator by picking a device size and a register or
' WP type and building the matching CFData object from them. The bases inside the TopVent
' namespace take size and type as arguments, build their CFData object from the same values, and
' hand everything to one of four inherited calculation bases. Register-based bases also pass a
' Boolean flag. The classes after the namespace fix size and type as Private Const values behind
' parameterless constructors, and some then replace m_arDevicePortFolio with a one-slot array.
' CFCalculateTopVent stands apart, deriving from CFCalculateResults and holding default settings.
#Region " Imports "

Imports System
Imports Microsoft.VisualBasic
Imports Milazo.RenteRa.TopVent

#End Region ' Imports

#Region " Namespace TopVent "

Namespace TopVent

#Region " CFCalculateCPBase "
'------------------------------------------------------------------------------
' CFCalculateCPBase
'------------------------------------------------------------------------------
Public Class CFCalculateCPBase
   Inherits CFCalculateTopVentKuehlenWP

   ''' <summary>
   ''' Shared by every CP calculator below. The caller supplies only size and WP type, and that same
   ''' pair goes both to the base calculation and into the new CFDataCP, so calculator and data
   ''' cannot describe different devices.
   ''' </summary>
   Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eWPTyp As CFDataTopVent.EWPTyp)
      ' MyBase.New must be the first statement, so the data object is created inline in its
      ' argument list and each calculator gets its own fresh CFDataCP. The WP overload takes no
      ' Boolean flag, unlike the register-based bases.
      MyBase.New(i_eGeraeteGroesse, i_eWPTyp, New CFDataCP(i_eGeraeteGroesse, i_eWPTyp))
   End Sub

End Class

#End Region ' CFCalculateCPBase

#Region " CFCalculateDHV_Base "
'------------------------------------------------------------------------------
' CFCalculateDHV_Base
'------------------------------------------------------------------------------
Public Class CFCalculateDHV_Base
   Inherits CFCalculateTopVentHeizen

   ''' <summary>
   ''' Heating base for the DHV classes. A register type takes the place of the WP type that the CP,
   ''' MP, SP and TP bases receive.
   ''' </summary>
   Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp)
      ' Passes False as the last argument. In this file DHV, DKV, NHV, CC, CH, CHC, TH, THC and TC
      ' pass False, while SHC, SH, SC, MHC, MH and MC pass True, so a new base must pick the value
      ' of its family.
      MyBase.New(i_eGeraeteGroesse, i_eRegisterTyp, New CFDataDHV(i_eGeraeteGroesse, i_eRegisterTyp), False)
   End Sub

End Class

#End Region ' CFCalculateDHV_Base

#Region " CFCalculateDKV_Base "
'------------------------------------------------------------------------------
' CFCalculateDKV_Base
'------------------------------------------------------------------------------
Public Class CFCalculateDKV_Base
   Inherits CFCalculateTopVentKuehlen

   ''' <summary>
   ''' Cooling counterpart of the DHV base. It has the same two-argument shape but forwards to
   ''' CFCalculateTopVentKuehlen with a CFDataDKV object.
   ''' </summary>
   Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp)
      ' Uses the single-register overload of the cooling base, with no second register type, and
      ' sets the flag to False.
      MyBase.New(i_eGeraeteGroesse, i_eRegisterTyp, New CFDataDKV(i_eGeraeteGroesse, i_eRegisterTyp), False)
   End Sub

End Class

#End Region ' CFCalculateDKV_Base

#Region " CFCalculateMPBase "
'------------------------------------------------------------------------------
' CFCalculateMPBase
'------------------------------------------------------------------------------
Public Class CFCalculateMPBase
   Inherits CFCalculateTopVentKuehlenWP

   ''' <summary>
   ''' Mirrors CFCalculateCPBase exactly except that it builds CFDataMP. Both feed
   ''' CFCalculateTopVentKuehlenWP with the same size and WP type.
   ''' </summary>
   Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eWPTyp As CFDataTopVent.EWPTyp)
      ' The WP overload of the base takes three arguments, so no flag is passed here either.
      MyBase.New(i_eGeraeteGroesse, i_eWPTyp, New CFDataMP(i_eGeraeteGroesse, i_eWPTyp))
   End Sub

End Class

#End Region ' CFCalculateMPBase

#Region " CFCalculateSHC_Base "
'------------------------------------------------------------------------------
' CFCalculateSHC_Base
'------------------------------------------------------------------------------
Public Class CFCalculateSHC_Base
   Inherits CFCalculateTopVentKuehlen

   ''' <summary>
   ''' Takes two register types. For example, SHC_6_AC below passes TYP_A and TYP_C, which reach the
   ''' base as first and second register in that order.
   ''' </summary>
   Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp, ByVal i_eRegisterTyp2 As CFDataTopVent.ERegisterTyp)
      ' Both register types go to the base and to CFDataSHC in the same order. Swapping them in
      ' one call but not the other would pair the calculator with data for a different register
      ' combination. The flag is True.
      MyBase.New(i_eGeraeteGroesse, i_eRegisterTyp, i_eRegisterTyp2, New CFDataSHC(i_eGeraeteGroesse, i_eRegisterTyp, i_eRegisterTyp2), True)
   End Sub

End Class

#End Region ' CFCalculateSHC_Base

#Region " CFCalculateSH_Base "
'------------------------------------------------------------------------------
' CFCalculateSH_Base
'------------------------------------------------------------------------------
Public Class CFCalculateSH_Base
   Inherits CFCalculateTopVentHeizenSH

   ''' <summary>
   ''' Forwards to CFCalculateTopVentHeizenSH, unlike the other heating bases here, which use
   ''' CFCalculateTopVentHeizen.
   ''' </summary>
   Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp)
      ' Single register type with the flag set to True, matching MH but not the DHV, NHV, CH and
      ' TH heating bases.
      MyBase.New(i_eGeraeteGroesse, i_eRegisterTyp, New CFDataSH(i_eGeraeteGroesse, i_eRegisterTyp), True)
   End Sub

End Class

#End Region ' CFCalculateSH_Base

#Region " CFCalculateSC_Base "
'------------------------------------------------------------------------------
' CFCalculateSC_Base
'------------------------------------------------------------------------------
Public Class CFCalculateSC_Base
   Inherits CFCalculateTopVentKuehlen

   ''' <summary>
   ''' Single-register cooling base that passes True, unlike DKV, CC and TC, which pass False to the
   ''' same base class.
   ''' </summary>
   Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp)
      ' CFDataSC is built from the same two arguments, so the size and register type of the data
      ' always equal those of the calculator.
      MyBase.New(i_eGeraeteGroesse, i_eRegisterTyp, New CFDataSC(i_eGeraeteGroesse, i_eRegisterTyp), True)
   End Sub

End Class

#End Region ' CFCalculateSC_Base

#Region " CFCalculateNHV_Base "
'------------------------------------------------------------------------------
' CFCalculateNHV_Base
'------------------------------------------------------------------------------
Public Class CFCalculateNHV_Base
   Inherits CFCalculateTopVentHeizen

   ''' <summary>
   ''' Heating base on CFDataNHV with the same argument shape and the same False flag as the DHV
   ''' base.
   ''' </summary>
   Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp)
      ' Only the data type differs from the DHV call, so any difference in results between NHV and
      ' DHV calculators comes from CFDataNHV and not from this class.
      MyBase.New(i_eGeraeteGroesse, i_eRegisterTyp, New CFDataNHV(i_eGeraeteGroesse, i_eRegisterTyp), False)
   End Sub

End Class

#End Region ' CFCalculateNHV_Base

#Region " CFCalculateCC_Base "
'------------------------------------------------------------------------------
' CFCalculateCC_Base
'------------------------------------------------------------------------------
Public Class CFCalculateCC_Base
   Inherits CFCalculateTopVentKuehlen

   ''' <summary>
   ''' Cooling base built on CFDataCC with the flag False.
   ''' </summary>
   Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp)
      ' Uses the single-register overload. The two-register overload is called only by the SHC,
      ' CHC, THC and MHC bases.
      MyBase.New(i_eGeraeteGroesse, i_eRegisterTyp, New CFDataCC(i_eGeraeteGroesse, i_eRegisterTyp), False)
   End Sub

End Class

#End Region ' CFCalculateCC_Base

#Region " CFCalculateCH_Base "
'------------------------------------------------------------------------------
' CFCalculateCH_Base
'------------------------------------------------------------------------------
Public Class CFCalculateCH_Base
   Inherits CFCalculateTopVentHeizen

   ''' <summary>
   ''' Heating base on CFDataCH with the same argument shape and False flag as the DHV and NHV
   ''' bases.
   ''' </summary>
   Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp)
      MyBase.New(i_eGeraeteGroesse, i_eRegisterTyp, New CFDataCH(i_eGeraeteGroesse, i_eRegisterTyp), False)
   End Sub

End Class

#End Region ' CFCalculateCH_Base

#Region " CFCalculateCHC_Base "
'------------------------------------------------------------------------------
' CFCalculateCHC_Base
'------------------------------------------------------------------------------
Public Class CFCalculateCHC_Base
   Inherits CFCalculateTopVentKuehlen

   ''' <summary>
   ''' Two-register cooling base shaped like SHC but passing False. Apart from the data type, the
   ''' flag is its only difference from SHC.
   ''' </summary>
   Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp, ByVal i_eRegisterTyp2 As CFDataTopVent.ERegisterTyp)
      ' Keeps the first and second register in the same order for the base and for CFDataCHC.
      MyBase.New(i_eGeraeteGroesse, i_eRegisterTyp, i_eRegisterTyp2, New CFDataCHC(i_eGeraeteGroesse, i_eRegisterTyp, i_eRegisterTyp2), False)
   End Sub

End Class

#End Region ' CFCalculateCHC_Base

#Region " CFCalculateSPBase "
'------------------------------------------------------------------------------
' CFCalculateSPBase
'------------------------------------------------------------------------------
Public Class CFCalculateSPBase
   Inherits CFCalculateTopVentKuehlenWP

   ''' <summary>
   ''' WP-type base with the same shape as CP and MP, building CFDataSP and passing no flag.
   ''' </summary>
   Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eWPTyp As CFDataTopVent.EWPTyp)
      MyBase.New(i_eGeraeteGroesse, i_eWPTyp, New CFDataSP(i_eGeraeteGroesse, i_eWPTyp))
   End Sub

End Class

#End Region ' CFCalculateSPBase

#Region " CFCalculateTH_Base "
'------------------------------------------------------------------------------
' CFCalculateTH_Base
'------------------------------------------------------------------------------
Public Class CFCalculateTH_Base
   Inherits CFCalculateTopVentHeizen

   ''' <summary>
   ''' Heating base on CFDataTH with the flag False.
   ''' </summary>
   Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp)
      MyBase.New(i_eGeraeteGroesse, i_eRegisterTyp, New CFDataTH(i_eGeraeteGroesse, i_eRegisterTyp), False)
   End Sub

End Class

#End Region ' CFCalculateTH_Base

#Region " CFCalculateTHC_Base "
'------------------------------------------------------------------------------
' CFCalculateTHC_Base
'------------------------------------------------------------------------------
Public Class CFCalculateTHC_Base
   Inherits CFCalculateTopVentKuehlen

   ''' <summary>
   ''' Two-register cooling base on CFDataTHC with the flag False, like CHC.
   ''' </summary>
   Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp, ByVal i_eRegisterTyp2 As CFDataTopVent.ERegisterTyp)
      MyBase.New(i_eGeraeteGroesse, i_eRegisterTyp, i_eRegisterTyp2, New CFDataTHC(i_eGeraeteGroesse, i_eRegisterTyp, i_eRegisterTyp2), False)
   End Sub

End Class

#End Region ' CFCalculateTHC_Base

#Region " CFCalculateTC_Base "
'------------------------------------------------------------------------------
' CFCalculateTC_Base
'------------------------------------------------------------------------------
Public Class CFCalculateTC_Base
   Inherits CFCalculateTopVentKuehlen

   ''' <summary>
   ''' Single-register cooling base on CFDataTC with the flag False.
   ''' </summary>
   Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp)
      MyBase.New(i_eGeraeteGroesse, i_eRegisterTyp, New CFDataTC(i_eGeraeteGroesse, i_eRegisterTyp), False)
   End Sub

End Class

#End Region ' CFCalculateTC_Base

#Region " CFCalculateMHC_Base "
'------------------------------------------------------------------------------
' CFCalculateMHC_Base
'------------------------------------------------------------------------------
Public Class CFCalculateMHC_Base
   Inherits CFCalculateTopVentKuehlen

   ''' <summary>
   ''' Two-register cooling base on CFDataMHC. It and SHC are the two two-register bases that pass
   ''' True.
   ''' </summary>
   Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp, ByVal i_eRegisterTyp2 As CFDataTopVent.ERegisterTyp)
      MyBase.New(i_eGeraeteGroesse, i_eRegisterTyp, i_eRegisterTyp2, New CFDataMHC(i_eGeraeteGroesse, i_eRegisterTyp, i_eRegisterTyp2), True)
   End Sub

End Class

#End Region ' CFCalculateMHC_Base

#Region " CFCalculateMH_Base "
'------------------------------------------------------------------------------
' CFCalculateMH_Base
'------------------------------------------------------------------------------
Public Class CFCalculateMH_Base
   Inherits CFCalculateTopVentHeizen

   ''' <summary>
   ''' Heating base passing True, unlike the other CFCalculateTopVentHeizen subclasses here (DHV,
   ''' NHV, CH and TH).
   ''' </summary>
   Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp)
      MyBase.New(i_eGeraeteGroesse, i_eRegisterTyp, New CFDataMH(i_eGeraeteGroesse, i_eRegisterTyp), True)
   End Sub

End Class

#End Region ' CFCalculateMH_Base

#Region " CFCalculateMC_Base "
'------------------------------------------------------------------------------
' CFCalculateMC_Base
'------------------------------------------------------------------------------
Public Class CFCalculateMC_Base
   Inherits CFCalculateTopVentKuehlen

   ''' <summary>
   ''' Single-register cooling base passing True, alongside SC. Among the cooling bases only SHC and
   ''' MHC also pass True.
   ''' </summary>
   Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eRegisterTyp As CFDataTopVent.ERegisterTyp)
      MyBase.New(i_eGeraeteGroesse, i_eRegisterTyp, New CFDataMC(i_eGeraeteGroesse, i_eRegisterTyp), True)
   End Sub

End Class

#End Region ' CFCalculateMC_Base

#Region " CFCalculateTPBase "
'------------------------------------------------------------------------------
' CFCalculateTPBase
'------------------------------------------------------------------------------
Public Class CFCalculateTPBase
   Inherits CFCalculateTopVentKuehlenWP

   ''' <summary>
   ''' WP-type base on CFDataTP, with the same shape as CP, MP and SP.
   ''' </summary>
   Public Sub New(ByVal i_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen, ByVal i_eWPTyp As CFDataTopVent.EWPTyp)
      MyBase.New(i_eGeraeteGroesse, i_eWPTyp, New CFDataTP(i_eGeraeteGroesse, i_eWPTyp))
   End Sub

End Class

#End Region ' CFCalculateTPBase

End Namespace

#End Region ' Namespace TopVent

#Region " Namespace "

#Region " CFCalculateTopVent "

''' <summary>
''' Holds configuration fields with defaults for subclasses but adds no calculation of its own.
''' Unlike the bases above, it is built from a results dictionary and a data object rather than a
''' size and a type.
''' </summary>
Public Class CFCalculateTopVent
   Inherits CFCalculateResults

#Region " Member Variables "

   ''' <summary>
   ''' Starts at GROESSE_6 until a subclass or caller assigns another size.
   ''' </summary>
   Protected m_eGeraeteGroesse As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
   ''' <summary>
   ''' Starts at TYP_A like the second register field, so code reading both without setting them
   ''' sees two equal types.
   ''' </summary>
   Protected m_eRegisterTyp As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A
   Protected m_eRegisterTyp2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A
   ''' <summary>
   ''' No initializer, so it starts as False, the Boolean default.
   ''' </summary>
   Protected m_bMischluftBerechnung As Boolean
   ''' <summary>
   ''' Starts at TYP_J, the same WP type that CFCalculateCP6J and CFCalculateMP6J fix below.
   ''' </summary>
   Protected m_eWPTyp As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_J

#End Region ' Member Variables

#Region " Constructors / Destructor "

   ''' <summary>
   ''' The only constructor. Both arguments are required, so there is no parameterless way to create
   ''' this class.
   ''' </summary>
   Public Sub New(ByVal _
         i_dicResults As CDictObject, _
         ByVal i_oData As IData _
         )

      ' The field initializers above run only after this call returns, so base-class code running
      ' during it sees the fields before their defaults are applied.
      MyBase.New(i_dicResults, i_oData)
   End Sub

#End Region ' Constructors / Destructor


End Class

#End Region ' CFCalculateTopVent

#Region " CFCalculateCP9P_SH56 "
'------------------------------------------------------------------------------
' CFCalculateCP9P_SH56
'------------------------------------------------------------------------------
Public Class CFCalculateCP9P_SH56
   Inherits TopVent.CFCalculateCPBase

#Region " Member Variables "

   ''' <summary>
   ''' Size and WP type are Const because MyBase.New arguments cannot refer to instance members of
   ''' the object under construction. Private keeps the identically named constants of each class
   ''' from clashing.
   ''' </summary>
   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
   ''' <summary>
   ''' Pairs GROESSE_9 with TYP_SH56_BG9. Nothing here checks that a WP type suits a size, so these
   ''' two lines alone fix the pairing.
   ''' </summary>
   Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_SH56_BG9
#End Region ' Member Variables


#Region " Constructors / Destructor "

   ''' <summary>
   ''' Parameterless, so creating this class selects the whole configuration with no further input.
   ''' </summary>
   Public Sub New()
      ' Resolves to CFCalculateCPBase with GROESSE_9 and TYP_SH56_BG9, which builds CFDataCP from
      ' the same pair.
      MyBase.New(GERAETE_GROESSE, WPTYPE)

      ' Upper bound -1 + 1 = 0 gives a one-element array, index 0 only. ReDim without Preserve
      ' drops whatever the base constructors stored there, so this line must stay after
      ' MyBase.New.
      ReDim m_arDevicePortFolio(-1 + 1)

   End Sub

#End Region ' Constructors / Destructor

End Class

#End Region ' CFCalculateCP9P_SH56

#Region " CFCalculateCP6P_SH33 "
'------------------------------------------------------------------------------
' CFCalculateCP6P_SH33
'------------------------------------------------------------------------------
Public Class CFCalculateCP6P_SH33
   Inherits TopVent.CFCalculateCPBase

#Region " Member Variables "

   ''' <summary>
   ''' Same shape as CP9P_SH56 but with size 6.
   ''' </summary>
   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
   ''' <summary>
   ''' TYP_SH33_BG6 appears only with GROESSE_6, here and in MP6P_SH33.
   ''' </summary>
   Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_SH33_BG6
#End Region ' Member Variables


#Region " Constructors / Destructor "

   Public Sub New()
      ' Resolves to CFCalculateCPBase with GROESSE_6 and TYP_SH33_BG6.
      MyBase.New(GERAETE_GROESSE, WPTYPE)


      ' The same one-slot reset as in CP9P_SH56. Without it the array stays as the base chain left
      ' it.
      ReDim m_arDevicePortFolio(-1 + 1)

   End Sub

#End Region ' Constructors / Destructor

End Class

#End Region ' CFCalculateCP6P_SH33

#Region " CFCalculateCP9Q "
'------------------------------------------------------------------------------
' CFCalculateCP9Q
'------------------------------------------------------------------------------
Public Class CFCalculateCP9Q
   Inherits TopVent.CFCalculateCPBase

#Region " Member Variables "

   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
   ''' <summary>
   ''' TYP_Q_BG9 appears only with GROESSE_9, here and in MP9Q.
   ''' </summary>
   Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_Q_BG9
#End Region ' Member Variables


#Region " Constructors / Destructor "

   Public Sub New()
      ' No ReDim follows, so m_arDevicePortFolio keeps whatever the base constructors assign. CP9P
      ' and CP6P behave the same way.
      MyBase.New(GERAETE_GROESSE, WPTYPE)
   End Sub

#End Region ' Constructors / Destructor

End Class

#End Region ' CFCalculateCP9Q


#Region " CFCalculateCP9P "
'------------------------------------------------------------------------------
' CFCalculateCP9P
'------------------------------------------------------------------------------
Public Class CFCalculateCP9P
   Inherits TopVent.CFCalculateCPBase

#Region " Member Variables "

   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
   ''' <summary>
   ''' Differs from CP9P_SH56 in the WP type and in leaving m_arDevicePortFolio untouched.
   ''' </summary>
   Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_P_BG9
#End Region ' Member Variables


#Region " Constructors / Destructor "

   Public Sub New()
      ' Builds CFDataCP with GROESSE_9 and TYP_P_BG9 through CFCalculateCPBase.
      MyBase.New(GERAETE_GROESSE, WPTYPE)
   End Sub

#End Region ' Constructors / Destructor

End Class

#End Region ' CFCalculateCP9P

#Region " CFCalculateCP6P "
'------------------------------------------------------------------------------
' CFCalculateCP6P
'------------------------------------------------------------------------------
Public Class CFCalculateCP6P
    Inherits TopVent.CFCalculateCPBase

#Region " Member Variables "

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    ''' <summary>
    ''' CP6P and MP6P both fix GROESSE_6 with TYP_P_BG6. They differ only in the base class and
    ''' therefore in the CFData type built.
    ''' </summary>
    Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_P_BG6
#End Region ' Member Variables


#Region " Constructors / Destructor "

    Public Sub New()
        ' Like CP9P, it does not resize m_arDevicePortFolio after construction.
        MyBase.New(GERAETE_GROESSE, WPTYPE)
    End Sub

#End Region ' Constructors / Destructor

End Class

#End Region ' CFCalculateCP6P

#Region " CFCalculateCP6J "
'------------------------------------------------------------------------------
' CFCalculateCP6J
'------------------------------------------------------------------------------
Public Class CFCalculateCP6J
   Inherits TopVent.CFCalculateCPBase

#Region " Member Variables "

   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
   ''' <summary>
   ''' Same WP type as the TYP_J default of CFCalculateTopVent, but that default plays no part here
   ''' because this class does not derive from it.
   ''' </summary>
   Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_J
#End Region ' Member Variables


#Region " Constructors / Destructor "

   Public Sub New()
      MyBase.New(GERAETE_GROESSE, WPTYPE)

      ' Reset to a single element with index 0, discarding what the base constructors stored.
      ReDim m_arDevicePortFolio(-1 + 1)

   End Sub

#End Region ' Constructors / Destructor

End Class

#End Region ' CFCalculateCP6J

#Region " CFCalculateCP6L "
'------------------------------------------------------------------------------
' CFCalculateCP6L
'------------------------------------------------------------------------------
Public Class CFCalculateCP6L
    Inherits TopVent.CFCalculateCPBase

#Region " Member Variables "

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
    ''' <summary>
    ''' TYP_L is used with both sizes: GROESSE_6 here and GROESSE_9 in CP9L, so the size alone tells
    ''' the two classes apart.
    ''' </summary>
    Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_L
#End Region ' Member Variables


#Region " Constructors / Destructor "

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, WPTYPE)

        ' One-slot reset as in the other CP classes ending in L, N, J or a _SH suffix.
        ReDim m_arDevicePortFolio(-1 + 1)

    End Sub

#End Region ' Constructors / Destructor

End Class

#End Region ' CFCalculateCP6L

#Region " CFCalculateCP9L "
'------------------------------------------------------------------------------
' CFCalculateCP9L
'------------------------------------------------------------------------------
Public Class CFCalculateCP9L
    Inherits TopVent.CFCalculateCPBase

#Region " Member Variables "

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    ''' <summary>
    ''' Same WP type as CP6L with the larger size. Keep the class name and this constant in step
    ''' when adding sizes.
    ''' </summary>
    Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_L
#End Region ' Member Variables


#Region " Constructors / Destructor "

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, WPTYPE)

        ' Runs after the base chain, so the portfolio ends with exactly one default-valued slot.
        ReDim m_arDevicePortFolio(-1 + 1)

    End Sub

#End Region ' Constructors / Destructor

End Class

#End Region ' CFCalculateCP9L

#Region " CFCalculateCP9N "
'------------------------------------------------------------------------------
' CFCalculateCP9N
'------------------------------------------------------------------------------
Public Class CFCalculateCP9N
    Inherits TopVent.CFCalculateCPBase

#Region " Member Variables "

    Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
    ''' <summary>
    ''' TYP_N appears only with GROESSE_9, here and in MP9N.
    ''' </summary>
    Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_N
#End Region ' Member Variables


#Region " Constructors / Destructor "

    Public Sub New()
        MyBase.New(GERAETE_GROESSE, WPTYPE)

        ' The one-slot reset applies here as well. Among the CP classes only CP9Q, CP9P and CP6P
        ' skip it.
        ReDim m_arDevicePortFolio(-1 + 1)

    End Sub

#End Region ' Constructors / Destructor

End Class

#End Region ' CFCalculateCP9N

#Region " CFCalculateDHV_10_A "
'------------------------------------------------------------------------------
' CFCalculateDHV_10_A
'------------------------------------------------------------------------------
Public Class CFCalculateDHV_10_A
   Inherits TopVent.CFCalculateDHV_Base

#Region " Member Variables "

   ''' <summary>
   ''' The DHV classes cover sizes 6, 9 and 10 with register types A, B and C, one class for each of
   ''' the nine combinations. No other family here uses GROESSE_10.
   ''' </summary>
   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_10
   ''' <summary>
   ''' The suffix of each DHV class name matches its constants. For example, _10_A means GROESSE_10
   ''' with TYP_A.
   ''' </summary>
   Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A

#End Region ' Member Variables


#Region " Constructors / Destructor "

   Public Sub New()
      ' Resolves to CFCalculateDHV_Base with GROESSE_10 and TYP_A, which builds CFDataDHV with the
      ' flag False.
      MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
   End Sub

#End Region ' Constructors / Destructor


End Class

#End Region 'CFCalculateDHV_10_A

#Region " CFCalculateDHV_9_A "
'------------------------------------------------------------------------------
' CFCalculateDHV_9_A
'------------------------------------------------------------------------------
Public Class CFCalculateDHV_9_A
   Inherits TopVent.CFCalculateDHV_Base

#Region " Member Variables "

   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
   ''' <summary>
   ''' Register A at size 9. The base builds CFDataDHV from these two constants.
   ''' </summary>
   Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A

#End Region ' Member Variables


#Region " Constructors / Destructor "

   Public Sub New()
      ' No post-construction step follows, so the DHV classes leave all state as the base chain
      ' sets it.
      MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
   End Sub

#End Region ' Constructors / Destructor


End Class

#End Region 'CFCalculateDHV_9_A

#Region " CFCalculateDHV_10_B "
'------------------------------------------------------------------------------
' CFCalculateDHV_10_B
'------------------------------------------------------------------------------
Public Class CFCalculateDHV_10_B
   Inherits TopVent.CFCalculateDHV_Base

#Region " Member Variables "

   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_10
   ''' <summary>
   ''' Register B at size 10.
   ''' </summary>
   Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B

#End Region ' Member Variables


#Region " Constructors / Destructor "

   Public Sub New()
      ' Only the register constant separates this class from DHV_10_A and DHV_10_C.
      MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
   End Sub

#End Region ' Constructors / Destructor


End Class

#End Region 'CFCalculateDHV_10_B

#Region " CFCalculateDHV_9_B "
'------------------------------------------------------------------------------
' CFCalculateDHV_9_B
'------------------------------------------------------------------------------
Public Class CFCalculateDHV_9_B
   Inherits TopVent.CFCalculateDHV_Base

#Region " Member Variables "

   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
   ''' <summary>
   ''' Register B at size 9.
   ''' </summary>
   Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B

#End Region ' Member Variables


#Region " Constructors / Destructor "

   Public Sub New()
      MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
   End Sub

#End Region ' Constructors / Destructor


End Class

#End Region 'CFCalculateDHV_9_B

#Region " CFCalculateDHV_10_C "
'------------------------------------------------------------------------------
' CFCalculateDHV_10_C
'------------------------------------------------------------------------------
Public Class CFCalculateDHV_10_C
   Inherits TopVent.CFCalculateDHV_Base

#Region " Member Variables "

   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_10
   ''' <summary>
   ''' Register C at size 10.
   ''' </summary>
   Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

#End Region ' Member Variables


#Region " Constructors / Destructor "

   Public Sub New()
      MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
   End Sub

#End Region ' Constructors / Destructor


End Class

#End Region 'CFCalculateDHV_10_C

#Region " CFCalculateDHV_9_C "
'------------------------------------------------------------------------------
' CFCalculateDHV_9_C
'------------------------------------------------------------------------------
Public Class CFCalculateDHV_9_C
   Inherits TopVent.CFCalculateDHV_Base

#Region " Member Variables "

   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
   ''' <summary>
   ''' Register C at size 9.
   ''' </summary>
   Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

#End Region ' Member Variables


#Region " Constructors / Destructor "

   Public Sub New()
      MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
   End Sub

#End Region ' Constructors / Destructor


End Class

#End Region 'CFCalculateDHV_9_C

#Region " CFCalculateDHV_6_C "
'------------------------------------------------------------------------------
' CFCalculateDHV_6_C
'------------------------------------------------------------------------------
Public Class CFCalculateDHV_6_C
   Inherits TopVent.CFCalculateDHV_Base

#Region " Member Variables "

   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
   ''' <summary>
   ''' Register C at size 6. DKV_6_C uses the same pair but builds CFDataDKV for the cooling base.
   ''' </summary>
   Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

#End Region ' Member Variables


#Region " Constructors / Destructor "

   Public Sub New()
      MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
   End Sub

#End Region ' Constructors / Destructor


End Class

#End Region 'CFCalculateDHV_6_C

#Region " CFCalculateDHV_6_B "
'------------------------------------------------------------------------------
' CFCalculateDHV_6_B
'------------------------------------------------------------------------------
Public Class CFCalculateDHV_6_B
   Inherits TopVent.CFCalculateDHV_Base

#Region " Member Variables "

   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
   ''' <summary>
   ''' Register B at size 6.
   ''' </summary>
   Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B

#End Region ' Member Variables


#Region " Constructors / Destructor "

   Public Sub New()
      MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
   End Sub

#End Region ' Constructors / Destructor


End Class

#End Region 'CFCalculateDHV_6_B

#Region " CFCalculateDHV_6_A "
'------------------------------------------------------------------------------
' CFCalculateDHV_6_A
'------------------------------------------------------------------------------
Public Class CFCalculateDHV_6_A
   Inherits TopVent.CFCalculateDHV_Base

#Region " Member Variables "

   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
   ''' <summary>
   ''' Register A at size 6, which equals the defaults of CFCalculateTopVent, although this class
   ''' does not derive from it.
   ''' </summary>
   Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A

#End Region ' Member Variables


#Region " Constructors / Destructor "

   Public Sub New()
      MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
   End Sub

#End Region ' Constructors / Destructor


End Class

#End Region 'CFCalculateDHV_6_A

#Region " CFCalculateDKV_6_C "
'------------------------------------------------------------------------------
' CFCalculateDKV_6_C
'------------------------------------------------------------------------------
Public Class CFCalculateDKV_6_C
   Inherits TopVent.CFCalculateDKV_Base

#Region " Member Variables "

   ''' <summary>
   ''' The DKV classes cover only 6_C, 9_C and 9_D, and each class name suffix matches its
   ''' constants.
   ''' </summary>
   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
   Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

#End Region ' Member Variables


#Region " Constructors / Destructor "

   Public Sub New()
      ' Resolves to CFCalculateDKV_Base, which builds CFDataDKV and calls the single-register
      ' cooling overload with False.
      MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
   End Sub

#End Region ' Constructors / Destructor


End Class

#End Region 'CFCalculateDKV_6_C

#Region " CFCalculateDKV_9_C "
'------------------------------------------------------------------------------
' CFCalculateDKV_9_C
'------------------------------------------------------------------------------
Public Class CFCalculateDKV_9_C
   Inherits TopVent.CFCalculateDKV_Base

#Region " Member Variables "

   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
   ''' <summary>
   ''' Same register as DKV_6_C at the larger size.
   ''' </summary>
   Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C

#End Region ' Member Variables


#Region " Constructors / Destructor "

   Public Sub New()
      MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
   End Sub

#End Region ' Constructors / Destructor


End Class

#End Region 'CFCalculateDKV_9_C

#Region " CFCalculateDKV_9_D "
'------------------------------------------------------------------------------
' CFCalculateDKV_9_D
'------------------------------------------------------------------------------
Public Class CFCalculateDKV_9_D
   Inherits TopVent.CFCalculateDKV_Base

#Region " Member Variables "

   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
   ''' <summary>
   ''' TYP_D appears only with GROESSE_9, here and as the second register of SHC_9_AD.
   ''' </summary>
   Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_D

#End Region ' Member Variables


#Region " Constructors / Destructor "

   Public Sub New()
      ' Builds CFDataDKV with GROESSE_9 and TYP_D.
      MyBase.New(GERAETE_GROESSE, REGISTER_TYP)
   End Sub

#End Region ' Constructors / Destructor


End Class

#End Region 'CFCalculateDKV_9_D


#Region " CFCalculateMP9Q "
'------------------------------------------------------------------------------
' CFCalculateMP9Q
'------------------------------------------------------------------------------
Public Class CFCalculateMP9Q
   Inherits TopVent.CFCalculateMPBase

#Region " Member Variables "

   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
   ''' <summary>
   ''' The MP classes repeat the CP pairs of size and WP type one for one. They differ only in
   ''' building CFDataMP instead of CFDataCP.
   ''' </summary>
   Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_Q_BG9
#End Region ' Member Variables


#Region " Constructors / Destructor "

   Public Sub New()
      ' Like CP9Q, it does not resize m_arDevicePortFolio.
      MyBase.New(GERAETE_GROESSE, WPTYPE)
   End Sub

#End Region ' Constructors / Destructor

End Class

#End Region ' CFCalculateMP9Q

#Region " CFCalculateMP9P "
'------------------------------------------------------------------------------
' CFCalculateMP9P
'------------------------------------------------------------------------------
Public Class CFCalculateMP9P
   Inherits TopVent.CFCalculateMPBase

#Region " Member Variables "

   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
   ''' <summary>
   ''' P type at size 9. There is no ReDim, as in CP9P.
   ''' </summary>
   Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_P_BG9
#End Region ' Member Variables


#Region " Constructors / Destructor "

   Public Sub New()
      MyBase.New(GERAETE_GROESSE, WPTYPE)
   End Sub

#End Region ' Constructors / Destructor

End Class

#End Region ' CFCalculateMP9P

#Region " CFCalculateMP6P "
'------------------------------------------------------------------------------
' CFCalculateMP6P
'------------------------------------------------------------------------------
Public Class CFCalculateMP6P
   Inherits TopVent.CFCalculateMPBase

   ''' <summary>
   ''' No Member Variables region here, but the constants play the same role as in the other
   ''' classes.
   ''' </summary>
   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
   Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_P_BG6

   Public Sub New()
      ' Resolves to CFCalculateMPBase with GROESSE_6 and TYP_P_BG6.
      MyBase.New(GERAETE_GROESSE, WPTYPE)
   End Sub

End Class

#End Region ' CFCalculateMP6P

#Region " CFCalculateMP9P_SH56 "
'------------------------------------------------------------------------------
' CFCalculateMP9P_SH56
'------------------------------------------------------------------------------
Public Class CFCalculateMP9P_SH56
	Inherits TopVent.CFCalculateMPBase

#Region " Member Variables "

	Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
	''' <summary>
	''' SH56 WP type at size 9, as in CP9P_SH56.
	''' </summary>
	Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_SH56_BG9
#End Region ' Member Variables


#Region " Constructors / Destructor "

	Public Sub New()
		MyBase.New(GERAETE_GROESSE, WPTYPE)

		' Replaces the portfolio with one slot at index 0. This must follow the base call because
		' ReDim without Preserve discards earlier contents.
		ReDim m_arDevicePortFolio(-1 + 1)
	End Sub

#End Region ' Constructors / Destructor

End Class

#End Region ' CFCalculateMP9P_SH56

#Region " CFCalculateMP6P_SH33 "
'------------------------------------------------------------------------------
' CFCalculateMP6P_SH33
'------------------------------------------------------------------------------
Public Class CFCalculateMP6P_SH33
	Inherits TopVent.CFCalculateMPBase

#Region " Member Variables "

	Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
	''' <summary>
	''' SH33 WP type at size 6, as in CP6P_SH33.
	''' </summary>
	Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_SH33_BG6
#End Region ' Member Variables


#Region " Constructors / Destructor "

	Public Sub New()
		MyBase.New(GERAETE_GROESSE, WPTYPE)

		' Same one-slot reset as MP9P_SH56.
		ReDim m_arDevicePortFolio(-1 + 1)
	End Sub

#End Region ' Constructors / Destructor

End Class

#End Region ' CFCalculateMP6P_SH33


#Region " CFCalculateMP6J "
'------------------------------------------------------------------------------
' CFCalculateMP6J
'------------------------------------------------------------------------------
Public Class CFCalculateMP6J
	Inherits TopVent.CFCalculateMPBase

#Region " Member Variables "

	Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
	''' <summary>
	''' J type at size 6, as in CP6J.
	''' </summary>
	Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_J
#End Region ' Member Variables


#Region " Constructors / Destructor "

	Public Sub New()
		MyBase.New(GERAETE_GROESSE, WPTYPE)

		' One-element reset after the base chain has run.
		ReDim m_arDevicePortFolio(-1 + 1)
	End Sub

#End Region ' Constructors / Destructor

End Class

#End Region ' CFCalculateMP6J

#Region " CFCalculateMP6L "
'------------------------------------------------------------------------------
' CFCalculateMP6L
'------------------------------------------------------------------------------
Public Class CFCalculateMP6L
   Inherits TopVent.CFCalculateMPBase

#Region " Member Variables "

   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
   ''' <summary>
   ''' L type at size 6, as in CP6L.
   ''' </summary>
   Private Const WPTYPE As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_L
#End Region ' Member Variables


#Region " Constructors / Destructor "

   Public Sub New()
      MyBase.New(GERAETE_GROESSE, WPTYPE)

      ' Reset to a single slot. Among the MP classes only MP9Q, MP9P and MP6P skip it.
      ReDim m_arDevicePortFolio(-1 + 1)

   End Sub

#End Region ' Constructors / Destructor

End Class

#End Region ' CFCalculateMP6L

#Region " CFCalculateMP9L "
'------------------------------------------------------------------------------
' CFCalculateMP9L
'------------------------------------------------------------------------------
Public Class CFCalculateMP9L
   Inherits TopVent.CFCalculateMPBase

#Region " Member Variables "

   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
   ''' <summary>
   ''' Named WPTYP rather than WPTYPE. Being Private, the name matters only inside this class.
   ''' </summary>
   Private Const WPTYP As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_L
#End Region ' Member Variables

#Region " Constructors / Destructor "

   Public Sub New()
      MyBase.New(GERAETE_GROESSE, WPTYP)

      ' One-slot reset as in MP6L.
      ReDim m_arDevicePortFolio(-1 + 1)

   End Sub

#End Region ' Constructors / Destructor

End Class

#End Region ' CFCalculateMP9L

#Region " CFCalculateMP9N "
'------------------------------------------------------------------------------
' CFCalculateMP9N
'------------------------------------------------------------------------------
Public Class CFCalculateMP9N
   Inherits TopVent.CFCalculateMPBase

#Region " Member Variables "

   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
   ''' <summary>
   ''' N type at size 9, as in CP9N.
   ''' </summary>
   Private Const WPTYP As CFDataTopVent.EWPTyp = CFDataTopVent.EWPTyp.TYP_N

#End Region ' Member Variables

#Region " Constructors / Destructor "

   Public Sub New()
      MyBase.New(GERAETE_GROESSE, WPTYP)

      ' Reset after the base call, leaving exactly one default-valued slot.
      ReDim m_arDevicePortFolio(-1 + 1)

   End Sub

#End Region ' Constructors / Destructor

End Class

#End Region ' CFCalculateMP9N

#Region " CFCalculateSHC_6_AC "
'------------------------------------------------------------------------------
' CFCalculateSHC_6_AC
'------------------------------------------------------------------------------
Public Class CFCalculateSHC_6_AC
   Inherits TopVent.CFCalculateSHC_Base

#Region " Member Variables "

   ''' <summary>
   ''' The SHC class names encode size, first register and second register. For example, 6_AC means
   ''' GROESSE_6, TYP_A and TYP_C.
   ''' </summary>
   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
   Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A
   ''' <summary>
   ''' All three size-6 SHC classes use TYP_C as the second register, and only the first register
   ''' varies.
   ''' </summary>
   Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C
#End Region ' Member Variables

#Region " Constructors / Destructor "

   Public Sub New()
      ' Resolves to the two-register cooling overload with the flag True, and CFDataSHC is built
      ' from the same three values.
      MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
   End Sub

#End Region ' Constructors / Destructor

End Class

#End Region ' CFCalculateSHC_6_AC

#Region " CFCalculateSHC_6_BC "
'------------------------------------------------------------------------------
' CFCalculateSHC_6_BC
'------------------------------------------------------------------------------
Public Class CFCalculateSHC_6_BC
   Inherits TopVent.CFCalculateSHC_Base

#Region " Member Variables "

   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
   ''' <summary>
   ''' First register B, second register C.
   ''' </summary>
   Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_B
   Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C
#End Region ' Member Variables

#Region " Constructors / Destructor "

   Public Sub New()
      MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
   End Sub

#End Region ' Constructors / Destructor

End Class

#End Region ' CFCalculateSHC_6_BC

#Region " CFCalculateSHC_6_CC "
'------------------------------------------------------------------------------
' CFCalculateSHC_6_CC
'------------------------------------------------------------------------------
Public Class CFCalculateSHC_6_CC
   Inherits TopVent.CFCalculateSHC_Base

#Region " Member Variables "

   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_6
   ''' <summary>
   ''' Both registers are TYP_C, so the base and CFDataSHC receive the same value in both register
   ''' positions.
   ''' </summary>
   Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C
   ''' <summary>
   ''' A second register equal to the first is valid input here and is passed through without any
   ''' check.
   ''' </summary>
   Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C
#End Region ' Member Variables

#Region " Constructors / Destructor "

   Public Sub New()
      MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
   End Sub

#End Region ' Constructors / Destructor

End Class

#End Region ' CFCalculateSHC_6_CC

#Region " CFCalculateSHC_9_AC "
'------------------------------------------------------------------------------
' CFCalculateSHC_9_AC
'------------------------------------------------------------------------------
Public Class CFCalculateSHC_9_AC
   Inherits TopVent.CFCalculateSHC_Base

#Region " Member Variables "

   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
   ''' <summary>
   ''' Same registers as SHC_6_AC at size 9.
   ''' </summary>
   Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A
   Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_C
#End Region ' Member Variables

#Region " Constructors / Destructor "

   Public Sub New()
      ' Builds CFDataSHC with GROESSE_9, TYP_A and TYP_C.
      MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
   End Sub

#End Region ' Constructors / Destructor

End Class

#End Region ' CFCalculateSHC_9_AC

#Region " CFCalculateSHC_9_AD "
'------------------------------------------------------------------------------
' CFCalculateSHC_9_AD
'------------------------------------------------------------------------------
Public Class CFCalculateSHC_9_AD
   Inherits TopVent.CFCalculateSHC_Base

#Region " Member Variables "

   Private Const GERAETE_GROESSE As CFDataTopVent.EGeraeteGroessen = CFDataTopVent.EGeraeteGroessen.GROESSE_9
   Private Const REGISTER_TYP As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_A
   ''' <summary>
   ''' TYP_D as second register appears only at size 9, matching DKV_9_D.
   ''' </summary>
   Private Const REGISTER_TYP2 As CFDataTopVent.ERegisterTyp = CFDataTopVent.ERegisterTyp.TYP_D
#End Region ' Member Variables

#Region " Constructors / Destructor "

   Public Sub New()
      ' Builds CFDataSHC with GROESSE_9, TYP_A and TYP_D through the two-register cooling
      ' overload.
      MyBase.New(GERAETE_GROESSE, REGISTER_TYP, REGISTER_TYP2)
   End Sub

#End Region ' Constructors / Destructor

End Class

#End Region ' CFCalculateSHC_9_AD

#End Region ' Namespace
