Imports GSE.Libs.Common
Imports Newtonsoft.Json.Linq

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class UnitProperties
    Inherits System.Windows.Forms.UserControl

#Region "Properties"
    ''' <summary>
    ''' Read-only auto-implemented properties: the constructor sets the first three through their
    ''' backing fields (_UnitIdentity, _TabName, _IsPlayer), and the editor sets _Changed.
    ''' </summary>
    Public ReadOnly Property UnitIdentity As String
    Public ReadOnly Property TabName As String
    ''' <summary>
    ''' In ProgramTests the editor that opens with the main window is the player's and has this
    ''' True, while an editor opened from the main window's unit list has it False.
    ''' </summary>
    Public ReadOnly Property IsPlayer As Boolean
    ''' <summary>
    ''' Starts False; an edit sets it and applying all changes clears it.
    ''' </summary>
    Public ReadOnly Property Changed As Boolean

#End Region

#Region "Variables"
    ''' <summary>
    ''' Player info
    ''' </summary>
    Private PlayerInfo As ModifiedData
    ''' <summary>
    ''' Has the shape that GameSaveOperator.ReadSave returns: one JObject per data file, picked out
    ''' by the index that GameSaveOperator.GetDataOrgFilenameIndex gives for a file name such as
    ''' DataUnit, DataWorld or DataBuildTown.
    ''' </summary>
    Private JInfo As List(Of JObject)

    ''' <summary>
    ''' An entry converted to ItemInfo with ToObject and back with JArray.FromObject compares
    ''' deep-equal to the save's own entry, as DataTests checks, so lists of this type can be turned
    ''' back into the save's array without losing any field.
    ''' </summary>
    Private _StorageIteminfoClasses As List(Of GSE.Libs.Common.ItemInfo)
    Private _InventoryIteminfoClasses As List(Of GSE.Libs.Common.ItemInfo)

    ''' <summary>
    ''' SysInfo is built from the whole save list. It carries the id-to-name tables IDLuckList,
    ''' IDAddLuckList and IDUnitNameList, plus IDAllItemInfo, which holds six item categories.
    ''' </summary>
    Private _GBInfo As SysInfo

    ''' <summary>
    ''' ListView.HitTest returns this type, which gives the item and subitem found under a point.
    ''' </summary>
    Private _Lv_HitInfo As ListViewHitTestInfo
    Private _Lv_ModiIndex As Integer

    Private _RelationShip As RelationShip

    Private Const _BaseInvSize As Integer = 34

    'Relation edit related variables.

    Private _Editing_Relationship_Node As TreeNode
    Private _Effect_Relationship_RootNode As TreeNode
#End Region

#Region "Events"
    Public Event OnNameChanges As OnNameChangesEventHandler
#End Region

#Region "Controls"
    ''' <summary>
    ''' Windows Forms designer container for non-visual components; whatever is added to it is
    ''' disposed when the container is disposed.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Five main pages are declared for it: tpProperties, tpSkills, tpItems, tpRelation and,
    ''' further down, tpAppearance.
    ''' </summary>
    Friend WithEvents tcMain As TabControl
    Friend WithEvents tpProperties As TabPage
    Friend WithEvents tpSkills As TabPage
    Friend WithEvents tpItems As TabPage
    Friend WithEvents tpRelation As TabPage
    ''' <summary>
    ''' The nine boxes here are numbered from cbAddLuck_0 to cbAddLuck_8. Ids of the kind held in
    ''' DataWorld's playerLog.upGrade entries are keys of SysInfo.IDAddLuckList; for example, the
    ''' stub save has 700201 at upGrade 3.
    ''' </summary>
    Friend WithEvents gbAddLuck As GroupBox
    Friend WithEvents cbAddLuck_8 As ComboBox
    Friend WithEvents Label9 As Label
    Friend WithEvents cbAddLuck_7 As ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents cbAddLuck_6 As ComboBox
    Friend WithEvents Label11 As Label
    Friend WithEvents cbAddLuck_5 As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents cbAddLuck_4 As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents cbAddLuck_3 As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents cbAddLuck_2 As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents cbAddLuck_1 As ComboBox
    Friend WithEvents Label8 As Label
    Friend WithEvents cbAddLuck_0 As ComboBox
    Friend WithEvents lblLV1 As Label
    Friend WithEvents gbLucks As GroupBox
    Friend WithEvents btnReplaceLuck As Button
    Friend WithEvents btnAddLuck As Button
    ''' <summary>
    ''' SysInfo keeps GlobalLuckIdIndex and GlobalLuckNameIndex in step, so the name at position i
    ''' of one list belongs to the id at position i of the other. DataTests checks this against
    ''' IDLuckList for every position.
    ''' </summary>
    Friend WithEvents cbLucks As ComboBox
    Friend WithEvents btnRemoveSel As Button
    Friend WithEvents lbLucks As ListBox
    Friend WithEvents gbBase As GroupBox
    Friend WithEvents gbSetting As GroupBox
    Friend WithEvents tbLastNameOld As TextBox
    Friend WithEvents tbFirstNameOld As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents tbLastName As TextBox
    ''' <summary>
    ''' In ProgramTests the tab title holds the whole name: this box shows its leading part for the
    ''' player, and tbLastName shows the trailing part for the second unit.
    ''' </summary>
    Friend WithEvents tbFirstName As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents lblDisposition As Label
    Friend WithEvents q_h As ComboBox
    Friend WithEvents q_g As ComboBox
    Friend WithEvents q_f As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents q_u As TextBox
    Friend WithEvents q_y As TextBox
    Friend WithEvents Label4 As Label
    ''' <summary>
    ''' ProgramTests types 77 here, clicks btnApplyAllModify and saves. The unit's q.k value in the
    ''' files then reads 77, and this box shows 77 again when the save is reopened.
    ''' </summary>
    Friend WithEvents q_k As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents q_4 As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents q_m As TextBox
    Friend WithEvents q_n As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents q_b As TextBox
    Friend WithEvents q_v As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents q_c As TextBox
    Friend WithEvents q_x As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents q_6 As TextBox
    Friend WithEvents q_5 As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents q_z As TextBox
    Friend WithEvents q_l As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents q_qc As TextBox
    Friend WithEvents q_qx As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents q_qq As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents q_8 As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents q_qw As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents q_9 As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents q_7 As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents q_qr As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents q_qe As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents q_3 As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents q_2 As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents q_1 As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents q_ww As TextBox
    Friend WithEvents Label49 As Label
    Friend WithEvents q_wq As TextBox
    Friend WithEvents Label50 As Label
    Friend WithEvents q_qz As TextBox
    Friend WithEvents Label51 As Label
    Friend WithEvents q_ql As TextBox
    Friend WithEvents Label52 As Label
    Friend WithEvents q_qk As TextBox
    Friend WithEvents Label53 As Label
    Friend WithEvents q_qj As TextBox
    Friend WithEvents Label54 As Label
    Friend WithEvents q_qp As TextBox
    Friend WithEvents Label43 As Label
    Friend WithEvents q_qo As TextBox
    Friend WithEvents Label44 As Label
    Friend WithEvents q_qi As TextBox
    Friend WithEvents Label45 As Label
    Friend WithEvents q_qu As TextBox
    Friend WithEvents Label46 As Label
    Friend WithEvents q_qy As TextBox
    Friend WithEvents Label47 As Label
    Friend WithEvents q_qt As TextBox
    Friend WithEvents Label48 As Label
    Friend WithEvents q_qh As TextBox
    Friend WithEvents Label41 As Label
    Friend WithEvents q_qg As TextBox
    Friend WithEvents Label42 As Label
    Friend WithEvents q_qf As TextBox
    Friend WithEvents Label39 As Label
    Friend WithEvents q_qa As TextBox
    Friend WithEvents Label40 As Label
    Friend WithEvents q_qs As TextBox
    Friend WithEvents Label38 As Label
    Friend WithEvents q_qd As TextBox
    Friend WithEvents Label37 As Label
    Friend WithEvents gbExtendedAddLucks As GroupBox
    Friend WithEvents btnRemoveSelExtendedAddLuck As Button
    Friend WithEvents btnAddExtendedAddLuck As Button
    Friend WithEvents cbExtendedAddLuck As ComboBox
    Friend WithEvents lbExtendedAddLucks As ListBox
    Friend WithEvents cbEnableExtendedAddLucks As CheckBox
    Friend WithEvents tbTotalAge As TextBox
    Friend WithEvents tbAge As TextBox
    Friend WithEvents Label55 As Label
    Friend WithEvents root_y As TextBox
    Friend WithEvents root_t As TextBox
    Friend WithEvents Label56 As Label
    Friend WithEvents tpAppearance As TabPage
    Friend WithEvents q_qv_3 As ComboBox
    Friend WithEvents q_qv_2 As ComboBox
    Friend WithEvents q_qv_1 As ComboBox
    Friend WithEvents Label57 As Label
    Friend WithEvents gbExtra As GroupBox
    Friend WithEvents q_p As TextBox
    Friend WithEvents Label60 As Label
    Friend WithEvents q_o As TextBox
    Friend WithEvents Label61 As Label
    Friend WithEvents q_a As TextBox
    Friend WithEvents Label58 As Label
    Friend WithEvents q_i As TextBox
    Friend WithEvents Label59 As Label
    ''' <summary>
    ''' In ProgramTests a field edit reaches the files after this button is clicked and then the
    ''' main window's tsbSave, which confirms the save in a message box.
    ''' </summary>
    Friend WithEvents btnApplyAllModify As Button
    Friend WithEvents gbTeleport As GroupBox
    Friend WithEvents tbCurrY As TextBox
    Friend WithEvents tbCurrX As TextBox
    Friend WithEvents Label62 As Label
    Friend WithEvents Label63 As Label
    Friend WithEvents cbTeleport As CheckBox
    Friend WithEvents cbGender As ComboBox
    Friend WithEvents Label67 As Label
    ''' <summary>
    ''' DataWorld keeps playerView at its root. DataOperator reaches that root with an empty path:
    ''' getProperty(DataWorld, "", "playerView") gives 5 for the stub save, and changeKeyValue
    ''' writes through the same path.
    ''' </summary>
    Friend WithEvents tbPlayerView As TextBox
    Friend WithEvents Label68 As Label
    Friend WithEvents Label69 As Label
    Friend WithEvents cbDifficulty As ComboBox
    Friend WithEvents tbresurgeCount As TextBox
    Friend WithEvents Label70 As Label
    Friend WithEvents gbInventory As GroupBox
    Friend WithEvents gbStorage As GroupBox
    ''' <summary>
    ''' Town storage lives in DataBuildTown, not DataUnit. DataOperator.getStorageItems reads it
    ''' there (two entries in the stub save), and setStorageItems replaces the whole array, so
    ''' passing an empty JArray empties the storage.
    ''' </summary>
    Friend WithEvents lvStorageItems As ListView
    Friend WithEvents lvInventoryItems As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents chItemName As ColumnHeader
    Friend WithEvents chItemCount As ColumnHeader
    Friend WithEvents cbLevels As ComboBox
    Friend WithEvents Label71 As Label
    Friend WithEvents tvRelationship As TreeView
    ''' <summary>
    ''' Six category pages and list boxes, lbItemCata_0 to lbItemCata_5, match the six categories of
    ''' SysInfo.IDAllItemInfo. GameSaveOperator.GetItemCata gives an item's category index (5 for
    ''' item 10001) and -1 for an id it does not know (99999), and -1 is not a valid list index.
    ''' </summary>
    Friend WithEvents tcItemCata As TabControl
    Friend WithEvents tpPill As TabPage
    Friend WithEvents tpBook As TabPage
    Friend WithEvents tpEquipment As TabPage
    Friend WithEvents tpMaterial As TabPage
    Friend WithEvents tpTrail As TabPage
    Friend WithEvents tpOther As TabPage
    Friend WithEvents btnAddToInventory As Button
    Friend WithEvents cbSearchItem As ElriVelComboBox
    Friend WithEvents btnAddToStorage As Button
    Friend WithEvents gbSkillBook As GroupBox
    Friend WithEvents btnDumpInventory As Button
    Friend WithEvents btnDumpStorage As Button
    Friend WithEvents lbItemCata_0 As ListBox
    Friend WithEvents lbItemCata_1 As ListBox
    Friend WithEvents lbItemCata_2 As ListBox
    Friend WithEvents lbItemCata_3 As ListBox
    Friend WithEvents lbItemCata_4 As ListBox
    Friend WithEvents lbItemCata_5 As ListBox
    Friend WithEvents tbEditInventoryAmount As TextBox
    Friend WithEvents tbEditStorageAmount As TextBox
    Friend WithEvents tbAddItemAmount As TextBox
    Friend WithEvents Label64 As Label
    Friend WithEvents btnRemoveFromInventory As Button
    Friend WithEvents btnRemoveFromStorage As Button
    Friend WithEvents gbBattleAppearance As GroupBox
    Friend WithEvents gbUnitAppearance As GroupBox
    Friend WithEvents e_w As TextBox
    Friend WithEvents Label65 As Label
    Friend WithEvents w_t As TextBox
    Friend WithEvents Label84 As Label
    Friend WithEvents w_e As TextBox
    Friend WithEvents Label83 As Label
    Friend WithEvents w_w As TextBox
    Friend WithEvents Label82 As Label
    Friend WithEvents w_r As TextBox
    Friend WithEvents Label81 As Label
    Friend WithEvents e_d As TextBox
    Friend WithEvents Label80 As Label
    Friend WithEvents e_p As TextBox
    Friend WithEvents Label79 As Label
    Friend WithEvents e_a As TextBox
    Friend WithEvents Label78 As Label
    Friend WithEvents e_t As TextBox
    Friend WithEvents Label77 As Label
    Friend WithEvents e_i As TextBox
    Friend WithEvents Label76 As Label
    Friend WithEvents e_o As TextBox
    Friend WithEvents Label75 As Label
    Friend WithEvents e_y As TextBox
    Friend WithEvents Label74 As Label
    Friend WithEvents e_u As TextBox
    Friend WithEvents Label73 As Label
    Friend WithEvents e_e As TextBox
    Friend WithEvents Label72 As Label
    Friend WithEvents e_r As TextBox
    Friend WithEvents Label66 As Label
    Friend WithEvents cbBattleAppearanceGender As ComboBox
    Friend WithEvents Label86 As Label
    Friend WithEvents cbBaseAppearanceGender As ComboBox
    Friend WithEvents Label85 As Label
    Friend WithEvents cmsEditRelationShip As ContextMenuStrip
    Friend WithEvents tsmiAddRelation As ToolStripMenuItem
    Friend WithEvents tsmiSep1 As ToolStripSeparator
    Friend WithEvents tsmiRemoveRelation As ToolStripMenuItem
    Friend WithEvents gbRelationTo As GroupBox
    Friend WithEvents gbUnitInfo As GroupBox
    ''' <summary>
    ''' Unit ids are keys under DataUnit's allUnit; p001 is the player in the stub save.
    ''' SysInfo.IDUnitNameList maps such an id, for example u002, to its display name.
    ''' </summary>
    Friend WithEvents tbRelationName As TextBox
    Friend WithEvents Label88 As Label
    Friend WithEvents Label87 As Label
    Friend WithEvents tbRelationUUID As TextBox
    Friend WithEvents gbRelation As GroupBox
    Friend WithEvents tbRelationValue As TextBox
    Friend WithEvents Label89 As Label
    Friend WithEvents btnReplaceUnit As Button
    Friend WithEvents Label90 As Label
#End Region

End Class
