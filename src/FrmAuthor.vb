' Declares the controls and working state of FrmAuthor, a Windows Forms window. Every control
' field is Friend and WithEvents, so other code in the assembly can reach it and handlers can bind
' to its events through Handles clauses. The controls mix standard WinForms types with TD.SandBar
' menu, toolbar and dock items and ptxp1102 boxes and panels, so the form depends on all three
' libraries. The private fields at the end are plain values and references that start at their
' defaults (0, False or Nothing) until something assigns them.
Imports System.Windows.Forms
Imports System
Imports VB = Microsoft.VisualBasic


Partial Public Class FrmAuthor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Friend makes each control visible across the assembly but not outside it. WithEvents means
    ''' that assigning a new object to the field detaches Handles-bound handlers from the old object
    ''' and attaches them to the new one, while a field that is Nothing raises no events at all.
    ''' </summary>
    Friend WithEvents PicGruppe_1 As System.Windows.Forms.PictureBox
    Friend WithEvents LblPrgIcon As System.Windows.Forms.Label
    Friend WithEvents LblIcon_Gruppe_1 As System.Windows.Forms.Label
    Friend WithEvents PicPrg As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' XPBox, XPTaskBox, XPTaskPanel and XPSoftBarrier come from the ptxp1102 library, so their
    ''' layout and event behaviour is defined there rather than in this class.
    ''' </summary>
    Friend WithEvents XpBoxPrgIcon As ptxp1102.XPBox
    Friend WithEvents XpBoxOutFit As ptxp1102.XPTaskBox
    Friend WithEvents Pic_Link_1 As System.Windows.Forms.PictureBox
    Friend WithEvents LblIcon_Link_1 As System.Windows.Forms.Label
    Friend WithEvents XpProjectDat As ptxp1102.XPSoftBarrier
    ''' <summary>
    ''' ButtonItem here is the TD.SandBar toolbar item type, not the WinForms Button used further
    ''' down, so handler and property code written for one kind does not carry over to the other.
    ''' </summary>
    Friend WithEvents BtnVzExit As TD.SandBar.ButtonItem
    Friend WithEvents BtnVzCreate As TD.SandBar.ButtonItem
    Friend WithEvents BtnVzDel As TD.SandBar.ButtonItem
    Friend WithEvents BtnVzAbbruch As TD.SandBar.ButtonItem
    Friend WithEvents Pic_Link_2 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnVzUndo As TD.SandBar.ButtonItem
    Friend WithEvents BtnVzSave As TD.SandBar.ButtonItem
    Friend WithEvents LblIcon_Link_2 As System.Windows.Forms.Label
    Friend WithEvents Pic_Link_3 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnVzEdit As TD.SandBar.ButtonItem
    Friend WithEvents LblIcon_Link_3 As System.Windows.Forms.Label
    Friend WithEvents Pic_gruppe_2 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnVzUGroup As TD.SandBar.ButtonItem
    Friend WithEvents LblIcon_Gruppe_2 As System.Windows.Forms.Label
    Friend WithEvents BtnVzHGroup As TD.SandBar.ButtonItem
    Friend WithEvents Pic_HeadLine As System.Windows.Forms.PictureBox
    Friend WithEvents LblIcon_HeadLine As System.Windows.Forms.Label
    Friend WithEvents LblGroupText As System.Windows.Forms.Label
    Friend WithEvents TxSide_Link_3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtGroupText As System.Windows.Forms.TextBox
    Friend WithEvents LblGroupSelect As System.Windows.Forms.Label
    ''' <summary>
    ''' A ComboBox reports SelectedIndex as -1 when nothing is chosen, so code reading CbBoxSelect
    ''' or any of the other selection boxes must allow for that value before using it as an index.
    ''' </summary>
    Friend WithEvents CbBoxSelect As System.Windows.Forms.ComboBox
    Friend WithEvents XpBoxInhaltsverZeichnis As ptxp1102.XPBox
    Friend WithEvents MnuCon_Edit As TD.SandBar.MenuButtonItem
    ''' <summary>
    ''' ContextMenuBarItem fields are SandBar context menus, and the MenuButtonItem fields around
    ''' them are the kind of entry such menus hold.
    ''' </summary>
    Friend WithEvents MnuCon_ProjectInhalt As TD.SandBar.ContextMenuBarItem
    ''' <summary>
    ''' TreeView.SelectedNode is Nothing until a node is chosen, which applies equally to TrvInhalt,
    ''' TrvProject, TrvVzStructur and Trv_Help_2.
    ''' </summary>
    Friend WithEvents TrvInhalt As System.Windows.Forms.TreeView
    Friend WithEvents LblLink_3_Side As System.Windows.Forms.Label
    Friend WithEvents MnuCon_Projectproperty As TD.SandBar.MenuButtonItem
    Friend WithEvents MnuCon_ProjectClose As TD.SandBar.MenuButtonItem
    Friend WithEvents TxSide_Link_2 As System.Windows.Forms.TextBox
    Friend WithEvents MnuCon_ProjectOpen As TD.SandBar.MenuButtonItem
    Friend WithEvents MnuCon_Projectmappe As TD.SandBar.ContextMenuBarItem
    Friend WithEvents LblLink_2_Side As System.Windows.Forms.Label
    Friend WithEvents TxSide_Link_1 As System.Windows.Forms.TextBox
    Friend WithEvents MnuCon_Side_Select As TD.SandBar.MenuButtonItem
    Friend WithEvents LblLink_1_Side As System.Windows.Forms.Label
    Friend WithEvents TxFirst_Side As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_First_Side As System.Windows.Forms.Label
    Friend WithEvents MnuCon_XpProjectDat_Side As TD.SandBar.ContextMenuBarItem
    Friend WithEvents TxLink_3 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Link_3 As System.Windows.Forms.Label
    Friend WithEvents TxLink_2 As System.Windows.Forms.TextBox
    Friend WithEvents MnuCon_Icon_Delete As TD.SandBar.MenuButtonItem
    Friend WithEvents Lbl_Link_2 As System.Windows.Forms.Label
    Friend WithEvents TxLink_1 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Link_1 As System.Windows.Forms.Label
    Friend WithEvents MnuCon_Icon_Select As TD.SandBar.MenuButtonItem
    Friend WithEvents TxDesc_Headline As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_HeadLine As System.Windows.Forms.Label
    Friend WithEvents TxDesc_Group_2 As System.Windows.Forms.TextBox
    Friend WithEvents MnuCon_Icon_XpProjectDat As TD.SandBar.ContextMenuBarItem
    Friend WithEvents LblDesc_Gruppe_2 As System.Windows.Forms.Label
    Friend WithEvents TxDesc_Group_1 As System.Windows.Forms.TextBox
    Friend WithEvents LblDesc_Gruppe_1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Images in an ImageList are reached by index or key, and an index into its Images collection
    ''' must stay below Images.Count, so reordering its images changes what any index-based
    ''' reference shows.
    ''' </summary>
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents TxPrgName As System.Windows.Forms.TextBox
    Friend WithEvents LblPrgName As System.Windows.Forms.Label
    Friend WithEvents XpBoxProject As ptxp1102.XPTaskBox
    Friend WithEvents TrvProject As System.Windows.Forms.TreeView
    Friend WithEvents TxProjectDesc As System.Windows.Forms.TextBox
    Friend WithEvents LblProjectDesc As System.Windows.Forms.Label
    Friend WithEvents TxProjectName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' One ToolTip component serves every control; each control's tip text is set with
    ''' ToolTip.SetToolTip rather than through a property on the control.
    ''' </summary>
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents SandBarManager As TD.SandBar.SandBarManager
    Friend WithEvents Mnu_Help As TD.SandBar.MenuButtonItem
    Friend WithEvents Mnu_About As TD.SandBar.MenuButtonItem
    Friend WithEvents LblProjectName As System.Windows.Forms.Label
    Friend WithEvents TrvVzStructur As System.Windows.Forms.TreeView
    Friend WithEvents Mnu_Reg As TD.SandBar.MenuButtonItem
    Friend WithEvents ToolBarVzPanel As TD.SandBar.ToolBar
    Friend WithEvents MnuCon_Side As TD.SandBar.MenuButtonItem
    Friend WithEvents MnuCon_SideDel As TD.SandBar.MenuButtonItem
    Friend WithEvents Mnu_Info As TD.SandBar.MenuBarItem
    Friend WithEvents Mnu_Layout_Pic As TD.SandBar.ContextMenuBarItem
    Friend WithEvents Mnu_Layout_PicLoad As TD.SandBar.MenuButtonItem
    Friend WithEvents Mnu_Layout_PicDel As TD.SandBar.MenuButtonItem
    Friend WithEvents Mnu_Span As TD.SandBar.MenuButtonItem
    Friend WithEvents Mnu_Layout_Color As TD.SandBar.ContextMenuBarItem
    Friend WithEvents Mnu_Layout_Color_Select As TD.SandBar.MenuButtonItem
    Friend WithEvents MnuCon_Background As TD.SandBar.ContextMenuBarItem
    Friend WithEvents Mnu_France As TD.SandBar.MenuButtonItem
    Friend WithEvents Mnu_Con_Background As TD.SandBar.MenuButtonItem
    Friend WithEvents Mnu_Engl As TD.SandBar.MenuButtonItem
    Friend WithEvents XpLayout_Help_1 As ptxp1102.XPSoftBarrier
    Friend WithEvents Mnu_German As TD.SandBar.MenuButtonItem
    Friend WithEvents XpBox2_Help_1 As ptxp1102.XPTaskBox
    Friend WithEvents Tx_Help_1_Text As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Help_1_Text As System.Windows.Forms.Label
    Friend WithEvents Mnu_Language As TD.SandBar.MenuBarItem
    Friend WithEvents XpBox1_Help_1 As ptxp1102.XPTaskBox
    Friend WithEvents Tx_Help_1_ScreeShot_Title As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Help_1_ScreeShot_Title As System.Windows.Forms.Label
    Friend WithEvents Mnu_Exit As TD.SandBar.MenuButtonItem
    ''' <summary>
    ''' These two RadioButtons uncheck each other automatically only while they share the same
    ''' parent container; placed in different parents, both could be checked at once.
    ''' </summary>
    Friend WithEvents RD_Help_1_ScreenShot_Ausricht_2 As System.Windows.Forms.RadioButton
    Friend WithEvents RD_Help_1_ScreenShot_Ausricht_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Lbl_Help_1_ScreenShot_Ausricht As System.Windows.Forms.Label
    Friend WithEvents Mnu_Update As TD.SandBar.MenuButtonItem
    Friend WithEvents Pic_Help_1_ScreenShot_Pic As System.Windows.Forms.PictureBox
    Friend WithEvents Mnu_Datei As TD.SandBar.MenuBarItem
    Friend WithEvents Lbl_Help_1_ScreenShot_Pic As System.Windows.Forms.Label
    Friend WithEvents Btn_Create As TD.SandBar.ButtonItem
    Friend WithEvents Cb_Help_1_Rubrik_Select As System.Windows.Forms.ComboBox
    Friend WithEvents Cb_Help_1_Kapitel_Select As System.Windows.Forms.ComboBox
    Friend WithEvents Tx_Help_1_Seitennummer As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Delete As TD.SandBar.ButtonItem
    Friend WithEvents Lbl_Help_1_Seitennummer As System.Windows.Forms.Label
    Friend WithEvents Lbl_Help_1_Rubrik_Select As System.Windows.Forms.Label
    Friend WithEvents Lbl_Help_1_Kapitel_Select As System.Windows.Forms.Label
    Friend WithEvents Btn_Verwerfen As TD.SandBar.ButtonItem
    Friend WithEvents Btn_eBook As TD.SandBar.ButtonItem
    Friend WithEvents Btn_Cancel As TD.SandBar.ButtonItem
    Friend WithEvents TxProjec_CompanyName As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Save As TD.SandBar.ButtonItem
    Friend WithEvents TxProjec_CompanyStreet As System.Windows.Forms.TextBox
    Friend WithEvents TxProjec_CompanyState As System.Windows.Forms.TextBox
    Friend WithEvents TxProjec_CompanyCity As System.Windows.Forms.TextBox
    Friend WithEvents Btn_Bearbeiten As TD.SandBar.ButtonItem
    Friend WithEvents TxProjec_CompanySupportPhone As System.Windows.Forms.TextBox
    Friend WithEvents TxProjec_CompanySupportEmail As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Projec_CompanyName As System.Windows.Forms.Label
    Friend WithEvents Btn_Uebernehmen As TD.SandBar.ButtonItem
    Friend WithEvents Lbl_Projec_CompanyCity As System.Windows.Forms.Label
    Friend WithEvents Lbl_Projec_CompanySupportPhone As System.Windows.Forms.Label
    Friend WithEvents Lbl_Projec_CompanySupportEmail As System.Windows.Forms.Label
    Friend WithEvents Btn_LayoutWahl As TD.SandBar.DropDownMenuItem
    Friend WithEvents Lbl_Projec_CompanyStreet As System.Windows.Forms.Label
    Friend WithEvents Lbl_Projec_CompanyState As System.Windows.Forms.Label
    Friend WithEvents Mnu_Style As TD.SandBar.MenuBarItem
    Friend WithEvents Btn_NewProjekt As TD.SandBar.ButtonItem
    Friend WithEvents Mnu_Style_Blue As TD.SandBar.MenuButtonItem
    Friend WithEvents Mnu_Style_Olive As TD.SandBar.MenuButtonItem
    Friend WithEvents Mnu_Style_Silver As TD.SandBar.MenuButtonItem
    Friend WithEvents Btn_ProjektDel As TD.SandBar.ButtonItem
    Friend WithEvents XpLayout_Help_2 As ptxp1102.XPSoftBarrier
    Friend WithEvents XpBox2_Help_2 As ptxp1102.XPTaskBox
    Friend WithEvents Lbl_Trv_Help_2 As System.Windows.Forms.Label
    Friend WithEvents XpProjekte As ptxp1102.XPTaskBox
    Friend WithEvents Trv_Help_2 As System.Windows.Forms.TreeView
    Friend WithEvents Tx_Help_2_Table_Titel_2 As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Help_2_Table_Titel_2 As System.Windows.Forms.Label
    Friend WithEvents XpProjektInhalt As ptxp1102.XPTaskBox
    Friend WithEvents Tx_Help_2_Table_Titel_1 As System.Windows.Forms.TextBox
    Friend WithEvents XpTaskCenter As ptxp1102.XPTaskPanel
    ''' <summary>
    ''' A WinForms Splitter resizes the docked control just before it in the docking order, so
    ''' SplitterLeft only works while it and that neighbour share a parent and are both docked.
    ''' </summary>
    Friend WithEvents SplitterLeft As System.Windows.Forms.Splitter
    Friend WithEvents XpTaskLeft As ptxp1102.XPTaskPanel
    Friend WithEvents Lbl_Help_2_Table_Titel_1 As System.Windows.Forms.Label
    Friend WithEvents Tx_Help_2_Text_Titel As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Help_2_Text_Titel As System.Windows.Forms.Label
    Friend WithEvents ToolBar As TD.SandBar.ToolBar
    Friend WithEvents TB_Help_2 As TD.SandBar.ToolBar
    Friend WithEvents Tx_Help_2_Text As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Help_2_Text As System.Windows.Forms.Label
    Friend WithEvents MenuBar As TD.SandBar.MenuBar
    Friend WithEvents XpBox1_Help_2 As ptxp1102.XPTaskBox
    Friend WithEvents Cb_Help_2_Rubrik_Select As System.Windows.Forms.ComboBox
    Friend WithEvents Cb_Help_2_Kapitel_Select As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The four ToolBarContainer fields are named for the top, bottom, right and left edges, one
    ''' each, so every edge container can be reached directly.
    ''' </summary>
    Friend WithEvents topSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents Tx_Help_2_Seitennummer As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Help_2_Seitennummer As System.Windows.Forms.Label
    Friend WithEvents Lbl_Help_2_Rubrik_Select As System.Windows.Forms.Label
    Friend WithEvents bottomSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents Lbl_Help_2_Kapitel_Select As System.Windows.Forms.Label
    Friend WithEvents Btn_Help_2_Delete As TD.SandBar.ButtonItem
    Friend WithEvents Btn_Help_2_Edit As TD.SandBar.ButtonItem
    Friend WithEvents rightSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents Btn_Help_2_Table As TD.SandBar.ButtonItem
    Friend WithEvents Btn_Help_2_Row As TD.SandBar.ButtonItem
    Friend WithEvents Btn_Help_2_Text As TD.SandBar.ButtonItem
    Friend WithEvents leftSandBarDock As TD.SandBar.ToolBarContainer
    Friend WithEvents Btn_Help_2_Cancel As TD.SandBar.ButtonItem
    Friend WithEvents Btn_eBook_Web As TD.SandBar.ButtonItem
    Friend WithEvents Mnu_Layout_Help_2 As TD.SandBar.MenuButtonItem
    Friend WithEvents Btn_Help_2_Save As TD.SandBar.ButtonItem
    Friend WithEvents Lbl_Help_2_Table_Row As System.Windows.Forms.Label
    Friend WithEvents Tx_Help_2_Table_Row As System.Windows.Forms.TextBox
    Friend WithEvents Lbl_Help_2_Table_Select As System.Windows.Forms.Label
    Friend WithEvents Cb_Help_2_Table_Select As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Btn_CrWeb_View, Btn_CrWeb_Create and Btn_CrWeb_Abort are ordinary WinForms Buttons raising
    ''' Control events, unlike the SandBar ButtonItem fields declared above.
    ''' </summary>
    Friend WithEvents Btn_CrWeb_View As System.Windows.Forms.Button
    Friend WithEvents Btn_CrWeb_Create As System.Windows.Forms.Button
    Friend WithEvents Btn_CrWeb_Abort As System.Windows.Forms.Button
    Friend WithEvents Xp_2_Create_WebHelp As ptxp1102.XPBox
    Friend WithEvents Pic_CrWeb_Logo As System.Windows.Forms.PictureBox
    Friend WithEvents Lbl_CrWeb_Logo As System.Windows.Forms.Label
    Friend WithEvents Pic_CrWeb_IconOpen As System.Windows.Forms.PictureBox
    Friend WithEvents Cb_CrWeb_Skins As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl_CrWeb_Skins As System.Windows.Forms.Label
    Friend WithEvents Lbl_CrWeb_IconOpen As System.Windows.Forms.Label
    Friend WithEvents Pic_CrWeb_IconClose As System.Windows.Forms.PictureBox
    Friend WithEvents Lbl_CrWeb_IconClose As System.Windows.Forms.Label

    ''' <summary>
    ''' Pic_Focus and Tex_Focus are plain references without WithEvents, so storing a control in
    ''' them hooks no handlers; both start as Nothing and need a check before any member is used.
    ''' </summary>
    Private Pic_Focus As PictureBox
    Private Tex_Focus As TextBox
    ''' <summary>
    ''' XpVzKennung and the other Integer fields start at 0 until assigned, so 0 is what any reader
    ''' of an index or mode sees on a freshly created form.
    ''' </summary>
    Private XpVzKennung As Integer
    ''' <summary>
    ''' Both names on this line are String, since a single As clause in a multi-name declaration
    ''' applies to every name before it. Both start as Nothing, which the VB = operator treats as
    ''' equal to "" but which throws if a member such as Length is called on it.
    ''' </summary>
    Private vZSelectGroup, vZSelectGroupText As String
    ''' <summary>
    ''' vZSelectIndex starts at 0, which is also a valid list index, so a 0 here cannot by itself
    ''' tell an unset value from a choice of the first entry.
    ''' </summary>
    Private vZSelectIndex As Integer
    ''' <summary>
    ''' vZEdit starts False until code sets it.
    ''' </summary>
    Private vZEdit As Boolean
    ''' <summary>
    ''' cHelpModus and cHelpEditModus are bare Integers with no enumeration behind them, so any
    ''' value fits and only the code that compares them gives the numbers a meaning.
    ''' </summary>
    Private cHelpModus As Integer
    Private cHelpEditModus As Integer
    ''' <summary>
    ''' cHelp_Var_1 through cHelp_Var_6 are six separate String fields rather than an array, so code
    ''' that handles them in turn has to name each one; like the other Strings they start as
    ''' Nothing.
    ''' </summary>
    Private cHelp_Var_1 As String
    Private cHelp_Var_2 As String
    Private cHelp_Var_3 As String
    Private cHelp_Var_4 As String
    Private cHelp_Var_5 As String
    Private cHelp_Var_6 As String
    ''' <summary>
    ''' Help_2_sTrv_Kennung and Help_2_TableSelect are further String fields that hold Nothing until
    ''' something assigns them.
    ''' </summary>
    Private Help_2_sTrv_Kennung As String
    Private Help_2_TableSelect As String
    ''' <summary>
    ''' cExplorer is typed with the SHDocVw COM interop interface for Internet Explorer automation;
    ''' it stays Nothing until an instance is assigned, and calls through it cross a COM boundary,
    ''' so failures surface as COMException.
    ''' </summary>
    Private cExplorer As SHDocVw.InternetExplorer
    ''' <summary>
    ''' IContainer is the WinForms holder for non-visual components such as a ToolTip or ImageList,
    ''' letting them be disposed together with the form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

End Class
