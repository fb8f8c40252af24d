Option Explicit On
Option Strict On

''' <summary>
''' Data shared by the result outputs: each unit (family and Gtyp) with the key of its drawing in
''' the Dimensions resource, and the names of its DXF, STP and PDF files in the DXF-STP-PDF folder
''' beside the program. A file is named after its Gtyp without "/", e.g. "TH-6A.dxf".
''' </summary>
Public Class CFDataCommon

    ''' <summary>
    ''' One row of the lookup table: eFamily and strTyp together form the key that GetEntry matches,
    ''' and strImage is the drawing key that GetImage returns. The fields are public and writable,
    ''' and FileResources hands out these same objects.
    ''' </summary>
    Public Class CDataCommonEntry
        Public eFamily As CCommon.EFamilies
        Public strTyp As String
        Public strImage As String

        Public Sub New(ByVal i_eFamily As CCommon.EFamilies, ByVal i_strTyp As String, ByVal i_strImage As String)
            eFamily = i_eFamily
            strTyp = i_strTyp
            strImage = i_strImage
        End Sub
    End Class

    ''' <summary>
    ''' Filled once by the shared constructor and only read after that. The field initializer runs
    ''' before the shared constructor body, so the list already exists when Add first appends to it.
    ''' Entries stay in the order of the Add calls, which is the order FileResources yields them and
    ''' the order Find searches them.
    ''' </summary>
    Private Shared m_oEntries As New List(Of CDataCommonEntry)

    ''' <summary>
    ''' One line per drawing with every Gtyp it shows; "" where the resource has no drawing.
    ''' </summary>
    Shared Sub New()
        ' Short local aliases for the four families keep each Add line readable. The family is
        ' part of the lookup key, so a Gtyp listed under TopVent is not found when asked for under
        ' RoofVent.
        Dim eRV As CCommon.EFamilies = CCommon.EFamilies.RoofVent
        Dim eTV As CCommon.EFamilies = CCommon.EFamilies.TopVent
        Dim eTG As CCommon.EFamilies = CCommon.EFamilies.TopVentGas
        Dim ePV As CCommon.EFamilies = CCommon.EFamilies.ProcessVent

        ' Each call takes the image key first and then every Gtyp drawn on it. For example, the
        ' RH_6 line adds two entries, RH-6B-RX and RH-6C-RX, and both point at RH_6.
        Add(eRV, "R_6", "R-6-RX")
        Add(eRV, "R_9", "R-9-RX")
        Add(eRV, "RH_6", "RH-6B-RX", "RH-6C-RX")
        Add(eRV, "RH_9_C", "RH-9B-RX", "RH-9C-RX")
        Add(eRV, "RH_9_D", "RH-9D-RX")
        Add(eRV, "RC_6", "RC-6C-RX")
        Add(eRV, "RC_9_C", "RC-9C-RX")
        Add(eRV, "RC_9_D", "RC-9D-RX")
        Add(eRV, "RHC_6", "RHC-6BC-RX", "RHC-6CC-RX")
        Add(eRV, "RHC_9_BC_C", "RHC-9BC-RX", "RHC-9CC-RX")
        Add(eRV, "RHC_9_BC_D", "RHC-9BD-RX", "RHC-9CD-RX")
        Add(eRV, "RHC_9_D_C", "RHC-9DC-RX")
        Add(eRV, "RHC_9_D_D", "RHC-9DD-RX")
        Add(eRV, "RP_6J", "RP-6-J")
        Add(eRV, "RP_6L", "RP-6-L")
        Add(eRV, "RP_6P", "RP-6-P", "RP-6-P (SH33)")
        Add(eRV, "RP_9L", "RP-9-L")
        Add(eRV, "RP_9N", "RP-9-N")
        Add(eRV, "RP_9P", "RP-9-P", "RP-9-P (SH56)")
        Add(eRV, "RP_9Q", "RP-9-Q")
        Add(eRV, "KH_6A_B_C_K1", "KH-6A--K1", "KH-6B--K1", "KH-6C--K1")
        Add(eRV, "KH_9A_B_C_K1", "KH-9A--K1", "KH-9B--K1", "KH-9C--K1")
        Add(eRV, "KC_6C_K1", "KC-6-C-K1")
        Add(eRV, "KC_9C_K1", "KC-9-C-K1")
        Add(eRV, "KC_9D_K1", "KC-9-D-K1")
        Add(eRV, "KHC_6AC_BC_CC_K1", "KHC-6AC-K1", "KHC-6BC-K1", "KHC-6CC-K1")
        Add(eRV, "KHC_9AC_BC_CC_K1", "KHC-9AC-K1", "KHC-9BC-K1", "KHC-9CC-K1")
        Add(eRV, "KHC_9AD_BD_CD_K1", "KHC-9AD-K1", "KHC-9BD-K1", "KHC-9CD-K1")
        Add(eRV, "LHW_9_F00_F25_F50", "LHW-9A", "LHW-9B", "LHW-9C")
        Add(eRV, "LHW_11_F00_F25_F50", "LHW-11A", "LHW-11B", "LHW-11C")
        Add(eRV, "LKW_9_F00_F25_F50", "LKW-9C", "LKW-9D")
        Add(eRV, "LKW_11_F00_F25_F50", "LKW-11C", "LKW-11D")
        Add(eRV, "RG_9Z_K1", "RG-9Z--RY")
        Add(eRV, "KG_9Z_K1", "KG-9Z--K1")

        Add(eTV, "MH_6", "MH-6A", "MH-6B", "MH-6C")
        Add(eTV, "MH_9", "MH-9A", "MH-9B", "MH-9C")
        Add(eTV, "MC_6", "MC-6-C")
        Add(eTV, "MC_9C", "MC-9-C")
        Add(eTV, "MC_9D", "MC-9-D")
        Add(eTV, "MHC_6", "MHC-6AC", "MHC-6BC", "MHC-6CC")
        Add(eTV, "MHC_9ABC_C", "MHC-9AC", "MHC-9BC", "MHC-9CC")
        Add(eTV, "MHC_9ABC_D", "MHC-9AD", "MHC-9BD", "MHC-9CD")
        Add(eTV, "TH_6", "TH-6A", "TH-6B", "TH-6C")
        Add(eTV, "TH_9", "TH-9A", "TH-9B", "TH-9C")
        Add(eTV, "TC_6", "TC-6C")
        Add(eTV, "TC_9C", "TC-9C")
        Add(eTV, "TC_9D", "TC-9D")
        Add(eTV, "THC_6", "THC-6AC", "THC-6BC", "THC-6CC")
        Add(eTV, "THC_9AC_BC_CC", "THC-9AC", "THC-9BC", "THC-9CC")
        Add(eTV, "THC_9AD_BD_CD", "THC-9AD", "THC-9BD", "THC-9CD")
        Add(eTV, "TV_2", "TV-2")
        Add(eTV, "TV_4", "TV-4")
        Add(eTV, "TV_5", "TV-5")
        Add(eTV, "TW_Pro_150_0", "TW Pro-150-0")
        Add(eTV, "TW_Pro_150_1", "TW Pro-150-1")
        Add(eTV, "TW_Pro_150_2", "TW Pro-150-2")
        Add(eTV, "TW_Pro_200_0", "TW Pro-200-0")
        Add(eTV, "TW_Pro_200_1", "TW Pro-200-1")
        Add(eTV, "TW_Pro_200_2", "TW Pro-200-2")
        Add(eTV, "DHV_NHV_6", "DHV-6/A", "DHV-6/B", "DHV-6/C")
        Add(eTV, "DHV_NHV_9", "DHV-9/A", "DHV-9/B", "DHV-9/C")
        ' These entries exist but carry an empty image key. GetImage therefore gives "" for
        ' DHV-10/A, just as it does for an unknown unit, while GetExportFile still finds the entry
        ' and gives "DHV-10A" with the extension.
        Add(eTV, "", "DHV-10/A", "DHV-10/B", "DHV-10/C")
        Add(eTV, "DHV_NHV_6", "NHV-6/A", "NHV-6/B", "NHV-6/C")
        Add(eTV, "DHV_NHV_9", "NHV-9/A", "NHV-9/B", "NHV-9/C")
        Add(eTV, "", "NHV-10/A", "NHV-10/B", "NHV-10/C")
        Add(eTV, "DKV_6", "DKV-6/C")
        Add(eTV, "DKV_9_C", "DKV-9/C")
        Add(eTV, "DKV_9_D", "DKV-9/D")
        Add(eTV, "SC_6", "SC-6-C")
        Add(eTV, "SC_9", "SC-9-C", "SC-9-D")
        Add(eTV, "SH_6", "SH-6A", "SH-6B", "SH-6C")
        Add(eTV, "SH_9", "SH-9A", "SH-9B", "SH-9C")
        Add(eTV, "SHC_6", "SHC-6AC", "SHC-6BC", "SHC-6CC")
        Add(eTV, "SHC_9", "SHC-9AC", "SHC-9AD", "SHC-9BC", "SHC-9BD", "SHC-9CC", "SHC-9CD")
        Add(eTV, "CH_6", "CH-6A", "CH-6B", "CH-6C")
        Add(eTV, "CH_9", "CH-9A", "CH-9B", "CH-9C")
        Add(eTV, "CC_6", "CC-6-C")
        Add(eTV, "CC_9", "CC-9-C", "CC-9-D")
        Add(eTV, "CHC_6", "CHC-6AC", "CHC-6BC", "CHC-6CC")
        Add(eTV, "CHC_9", "CHC-9AC", "CHC-9AD", "CHC-9BC", "CHC-9BD", "CHC-9CC", "CHC-9CD")
        Add(eTV, "SP_6", "SP-6-J", "SP-6-L")
        Add(eTV, "SP_6P", "SP-6-P", "SP-6-P (SH33)")
        Add(eTV, "SP_9", "SP-9-L", "SP-9-N")
        Add(eTV, "SP_9P", "SP-9-P", "SP-9-P (SH56)")
        Add(eTV, "SP_9Q", "SP-9-Q")
        Add(eTV, "MP_6J_L", "MP-6-J", "MP-6-L")
        Add(eTV, "MP_6P", "MP-6-P", "MP-6-P (SH33)")
        Add(eTV, "MP_9L", "MP-9-L")
        Add(eTV, "MP_9N", "MP-9-N")
        Add(eTV, "MP_9P", "MP-9-P", "MP-9-P (SH56)")
        Add(eTV, "MP_9Q", "MP-9-Q")
        Add(eTV, "CP_6", "CP-6-J", "CP-6-L")
        Add(eTV, "CP_6P", "CP-6-P", "CP-6-P (SH33)")
        Add(eTV, "CP_9", "CP-9-L", "CP-9-N")
        Add(eTV, "CP_9P", "CP-9-P", "CP-9-P (SH56)")
        Add(eTV, "CP_9Q", "CP-9-Q")
        Add(eTV, "TP_6J_L", "TP-6-J", "TP-6-L")
        Add(eTV, "TP_6P", "TP-6-P", "TP-6-P (SH33)")
        Add(eTV, "TP_9L", "TP-9-L")
        Add(eTV, "TP_9N", "TP-9-N")
        Add(eTV, "TP_9P", "TP-9-P", "TP-9-P (SH56)")
        Add(eTV, "TP_9Q", "TP-9-Q")

        Add(eTG, "TG_6F", "TG-6F")
        Add(eTG, "TG_9H", "TG-9H")
        Add(eTG, "MG_6F", "MG-6")
        Add(eTG, "MG_9H", "MG-9")
        Add(eTG, "GV_3_30", "GV-3")
        Add(eTG, "GV_5_50", "GV-5")

        ' There is one image key per suffix: the twelve Gtyps ending in -AS share PV_10_ABC_K1_AS,
        ' and the twelve ending in -AH on the next call share PV_10_ABC_K1_AH.
        Add(ePV, "PV_10_ABC_K1_AS", "PV-10-SV-AS", "PV-10-HV-AS", "PVH-10A-SV-AS", "PVH-10A-HV-AS", "PVH-10B-SV-AS", "PVH-10B-HV-AS",
            "PVH-10C-SV-AS", "PVH-10C-HV-AS", "PVC-10C-SV-AS", "PVC-10C-HV-AS", "PVC-10D-SV-AS", "PVC-10D-HV-AS")
        Add(ePV, "PV_10_ABC_K1_AH", "PV-10-SV-AH", "PV-10-HV-AH", "PVH-10A-SV-AH", "PVH-10A-HV-AH", "PVH-10B-SV-AH", "PVH-10B-HV-AH",
            "PVH-10C-SV-AH", "PVH-10C-HV-AH", "PVC-10C-SV-AH", "PVC-10C-HV-AH", "PVC-10D-SV-AH", "PVC-10D-HV-AH")
    End Sub

    ''' <summary>
    ''' Appends one entry per Gtyp, and all of them share the given image key; with no Gtyps nothing
    ''' is added. Duplicates are not checked, so if a Gtyp were added twice for one family, the
    ''' second entry would never be reached, because GetEntry returns the first match.
    ''' </summary>
    Private Shared Sub Add(ByVal i_eFamily As CCommon.EFamilies, ByVal i_strImage As String, ByVal ParamArray i_arstrTyp() As String)
        For Each strTyp As String In i_arstrTyp
            m_oEntries.Add(New CDataCommonEntry(i_eFamily, strTyp, i_strImage))
        Next
    End Sub

    ''' <summary>
    ''' Wraps the list in a read-only view, so callers cannot add or remove entries. The view
    ''' follows the live list, and the entries in it are the same objects the lookups read.
    ''' </summary>
    Public Shared ReadOnly Property FileResources As IEnumerable(Of CDataCommonEntry)
        Get
            Return m_oEntries.AsReadOnly()
        End Get
    End Property

    ''' <summary>
    ''' Searches every entry in turn. List.Find gives the first entry whose family and Gtyp both
    ''' match, or Nothing when none does. Both GetImage and GetExportFile go through it.
    ''' </summary>
    Private Shared Function GetEntry(ByVal i_eFamily As CCommon.EFamilies, ByVal i_strGtyp As String) As CDataCommonEntry
        Return m_oEntries.Find(Function(oEntry As CDataCommonEntry) oEntry.eFamily = i_eFamily AndAlso oEntry.strTyp = i_strGtyp)
    End Function

    ''' <summary>
    ''' Key of the unit's drawing in the Dimensions resource; "" for an unknown unit.
    ''' </summary>
    Public Shared Function GetImage(ByVal i_eFamily As CCommon.EFamilies, ByVal i_strGtyp As String) As String
        Dim oEntry As CDataCommonEntry = GetEntry(i_eFamily, i_strGtyp)
        ' Find yields Nothing for an unknown family/Gtyp pair; returning "" here spares callers a
        ' null check.
        If IsNothing(oEntry) Then Return ""
        Return oEntry.strImage
    End Function

    ''' <summary>
    ''' File name inside the DXF-STP-PDF folder; "" for an unknown unit.
    ''' </summary>
    Public Shared Function GetExportFile(ByVal i_eFamily As CCommon.EFamilies, ByVal i_strGtyp As String, ByVal i_eFileType As CCommon.EExportFileTypes) As String
        ' The entry only serves as an existence check; the file name is built from the Gtyp passed
        ' in, not from the image key.
        If IsNothing(GetEntry(i_eFamily, i_strGtyp)) Then Return ""
        ' Strips every "/" from the Gtyp and appends the file type's enum member name in lower
        ' case. TopVent "DHV-6/A" with a member named Pdf gives "DHV-6A.pdf", while "TH-6A" passes
        ' through unchanged.
        Return String.Format("{0}.{1}", i_strGtyp.Replace("/", ""), i_eFileType.ToString().ToLowerInvariant())
    End Function

    ''' <summary>
    ''' Further files copied with the main one. No unit has any.
    ''' </summary>
    Public Shared Function GetExportFileOptionen(ByVal i_eFamily As CCommon.EFamilies, ByVal i_strGtyp As String, ByVal i_eFileType As CCommon.EExportFileTypes) As String()
        ' Returns a new empty array on each call, never Nothing, so callers can loop over it
        ' without a check, and changes to it affect nothing else.
        Return New String() {}
    End Function

End Class
