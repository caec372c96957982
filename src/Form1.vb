' Declares a Windows Forms form class as a Partial declaration, which the compiler merges with any
' other Partial Form1 declaration into one type. It holds four kinds of members: private Integer
' state fields, private Integer constants grouped by name prefix, the designer container field,
' and Friend WithEvents references to menu items and picture boxes. No method bodies appear in
' this declaration. The Integer fields begin at zero when the form is constructed, and the
' constants are fixed at compile time. The WithEvents control fields are what allow handler
' methods on the form to bind to control events through Handles clauses.
Imports System.Media
Imports System.ComponentModel
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '****************************************************************


    '*** Character部品データ　Start***



    Private ch_Jiki1_1_Dx As Integer
    ''' <summary>
    ''' None of these Integer fields has an initializer, so each starts at 0, the language default,
    ''' when a Form1 instance is created; any other starting value has to be assigned by code that
    ''' runs later.
    ''' </summary>
    Private ch_Jiki1_1_Dy As Integer
    Private ch_Jiki1_1_Sx1_1 As Integer
    Private ch_Jiki1_1_Sx1_2 As Integer
    Private ch_Jiki1_1_Sy1_1 As Integer
    Private ch_Jiki1_1_Sy1_2 As Integer
    ''' <summary>
    ''' Acnt and Acn are separate Integer fields with no built-in link, so any relationship between
    ''' them holds only if the code that writes them keeps it.
    ''' </summary>
    Private ch_Jiki1_1_Acnt As Integer
    Private ch_Jiki1_1_Acn As Integer
    Private ch_Jiki1_1_BkfCt1_1 As Integer
    Private ch_Jiki1_1_BkfCnt1_1 As Integer
    Private ch_Jiki1_1_BonBon_Cnt As Integer
    ''' <summary>
    ''' Active is declared as Integer rather than Boolean, so it can hold any integer value, not
    ''' only two states, and it starts at 0 like its neighbours.
    ''' </summary>
    Private ch_Jiki1_1_Active As Integer
    Private ch_Jiki1_1_GameOver_Cnt As Integer

    ''' <summary>
    ''' A Private Const is evaluated at compile time and substituted wherever it is referenced.
    ''' Changing this value therefore needs a rebuild and cannot happen at run time, and the
    ''' constant is usable anywhere a constant expression is required, such as an array bound.
    ''' </summary>
    Private Const ch_Jiki1_1_Shot1_1_MAX As Integer = 299

    ''' <summary>
    ''' Ft and St are two independent Integer fields sharing the shot prefix; neither is tied to the
    ''' constant above by the compiler.
    ''' </summary>
    Private ch_Jiki1_1_Shot1_1_Py_Ft As Integer
    Private ch_Jiki1_1_Shot1_1_Py_St As Integer


    ''' <summary>
    ''' This constant has its own name and value, separate from the shot constant above it, so
    ''' changing one leaves the other as it is.
    ''' </summary>
    Private Const ch_Jiki1_1_Stb1_1_Shot1_1_MAX As Integer = 7

    Private Const ch_Jiki1_1_Bakuhatuen1_1_0_MAX As Integer = 64
    ''' <summary>
    ''' As a plain Integer, this counter carries no bound of its own. The constant of the same
    ''' prefix just above it is a separate value, so nothing in these declarations stops the counter
    ''' from passing 64 or going negative.
    ''' </summary>
    Private ch_Jiki1_1_Bakuhatuen1_1_0_cnt As Integer



    ''' <summary>
    ''' Each group from here down is five scalar fields (Px, Py, Dx, Dy, Active) rather than one
    ''' structure, so every group is a separate copy. Adding another group means declaring all five
    ''' fields under a new prefix, and code that treats the groups alike must name each field one by
    ''' one.
    ''' </summary>
    Private ch_Teki1_1_Damy_Px As Integer
    Private ch_Teki1_1_Damy_Py As Integer
    Private ch_Teki1_1_Damy_Dx As Integer
    Private ch_Teki1_1_Damy_Dy As Integer
    Private ch_Teki1_1_Damy_Active As Integer

    Private ch_Teki1_1_Damy0_1_Px As Integer
    Private ch_Teki1_1_Damy0_1_Py As Integer
    Private ch_Teki1_1_Damy0_1_Dx As Integer
    Private ch_Teki1_1_Damy0_1_Dy As Integer
    Private ch_Teki1_1_Damy0_1_Active As Integer

    Private ch_Teki1_1_Damy2_0_Px As Integer
    Private ch_Teki1_1_Damy2_0_Py As Integer
    Private ch_Teki1_1_Damy2_0_Dx As Integer
    Private ch_Teki1_1_Damy2_0_Dy As Integer
    Private ch_Teki1_1_Damy2_0_Active As Integer

    Private ch_Teki1_1_Damy3_0_Px As Integer
    Private ch_Teki1_1_Damy3_0_Py As Integer
    Private ch_Teki1_1_Damy3_0_Dx As Integer
    Private ch_Teki1_1_Damy3_0_Dy As Integer
    Private ch_Teki1_1_Damy3_0_Active As Integer

    ''' <summary>
    ''' The Robo groups follow the same five-field layout as the groups above, so their fields line
    ''' up one for one with those of the other groups.
    ''' </summary>
    Private ch_Teki1_1_Robo_Damy0_0_Px As Integer
    Private ch_Teki1_1_Robo_Damy0_0_Py As Integer
    Private ch_Teki1_1_Robo_Damy0_0_Dx As Integer
    Private ch_Teki1_1_Robo_Damy0_0_Dy As Integer
    Private ch_Teki1_1_Robo_Damy0_0_Active As Integer

    Private ch_Teki1_1_Robo_Damy1_0_Px As Integer
    Private ch_Teki1_1_Robo_Damy1_0_Py As Integer
    Private ch_Teki1_1_Robo_Damy1_0_Dx As Integer
    Private ch_Teki1_1_Robo_Damy1_0_Dy As Integer
    Private ch_Teki1_1_Robo_Damy1_0_Active As Integer

    Private ch_Teki1_1_Robo_Damy2_0_Px As Integer
    Private ch_Teki1_1_Robo_Damy2_0_Py As Integer
    Private ch_Teki1_1_Robo_Damy2_0_Dx As Integer
    Private ch_Teki1_1_Robo_Damy2_0_Dy As Integer
    Private ch_Teki1_1_Robo_Damy2_0_Active As Integer

    ''' <summary>
    ''' Several constants in this block share the value 64 while keeping different names, so each
    ''' can be changed on its own without affecting the others.
    ''' </summary>
    Private Const ch_Teki1_1_MAX As Integer = 64

    Private Const ch_Teki1_1_Bakuhatuen1_1_0_MAX As Integer = 64

    ''' <summary>
    ''' At 128, this bound is twice that of the similarly named explosion constant declared just
    ''' above it; the two are independent constants.
    ''' </summary>
    Private Const ch_Teki1_1_54_Bakuhatuen1_1_0_MAX As Integer = 128

    ''' <summary>
    ''' From here the constants mostly take values one below a round figure (71, 9, 19, 39, 59, 79,
    ''' 99, 139, 35, 107). For example, the three C_V2 entries are all 39 but are declared
    ''' separately, so editing one of them does not change its siblings.
    ''' </summary>
    Private Const ch_Teki1_1_V_Val1_1_0_MAX As Integer = 71

    Private Const ch_Teki1_1_V4_1_Val0_0_0_MAX As Integer = 9


    Private Const ch_Teki1_1_C_V1_Val0_0_0_MAX As Integer = 19

    Private Const ch_Teki1_1_C_V2_Val0_0_0_MAX As Integer = 39

    Private Const ch_Teki1_1_C_V2_Val1_0_0_MAX As Integer = 39

    Private Const ch_Teki1_1_C_V2_Val2_0_0_MAX As Integer = 39

    Private Const ch_Teki1_1_C_V3_Val0_0_0_MAX As Integer = 59

    Private Const ch_Teki1_1_C_L_V3_Val0_0_0_MAX As Integer = 59

    Private Const ch_Teki1_1_C_R_V3_Val0_0_0_MAX As Integer = 59

    Private Const ch_Teki1_1_C_L_V4_Val0_0_0_MAX As Integer = 79

    Private Const ch_Teki1_1_C_R_V4_Val0_0_0_MAX As Integer = 79

    Private Const ch_Teki1_1_C_V5_Val0_0_0_MAX As Integer = 99

    Private Const ch_Teki1_1_C_L_V5_Val0_0_0_MAX As Integer = 99

    Private Const ch_Teki1_1_C_R_V5_Val0_0_0_MAX As Integer = 99

    ''' <summary>
    ''' The C, C_L and C_R entries at each level carry identical values (59, 79, 99 and 139 in
    ''' turn). Keeping left, centre and right variants equal depends on editing all three together.
    ''' </summary>
    Private Const ch_Teki1_1_C_V7_Val0_0_0_MAX As Integer = 139

    Private Const ch_Teki1_1_C_L_V7_Val0_0_0_MAX As Integer = 139

    Private Const ch_Teki1_1_C_R_V7_Val0_0_0_MAX As Integer = 139

    Private Const ch_Teki1_1_Arm_L_V5_Val0_0_0_MAX As Integer = 99

    Private Const ch_Teki1_1_Arm_R_V5_Val0_0_0_MAX As Integer = 99


    Private Const ch_Teki1_1_Arm_L_V7_Val0_0_0_MAX As Integer = 139

    Private Const ch_Teki1_1_Arm_R_V7_Val0_0_0_MAX As Integer = 139

    Private Const ch_Teki1_1_YW_V2_Val0_0_0_MAX As Integer = 39

    Private Const ch_Teki1_1_YW_V2_Val1_0_0_MAX As Integer = 39

    Private Const ch_Teki1_1_YW_V2_Val2_0_0_MAX As Integer = 39

    Private Const ch_Teki1_1_Hou_C_V1_Val0_0_0_MAX As Integer = 19

    Private Const ch_Teki1_1_Hou_C_V1_Val1_0_0_MAX As Integer = 19

    Private Const ch_Teki1_1_Hou_L_V1_Val0_0_0_MAX As Integer = 19

    Private Const ch_Teki1_1_Hou_L_V1_Val1_0_0_MAX As Integer = 19

    Private Const ch_Teki1_1_Hou_R_V1_Val0_0_0_MAX As Integer = 19

    Private Const ch_Teki1_1_Hou_R_V1_Val1_0_0_MAX As Integer = 19

    ''' <summary>
    ''' The two V36 constants differ only in their final suffix digit and are both 35.
    ''' </summary>
    Private Const ch_Teki1_1_V36_Val0_0_0_MAX As Integer = 35

    Private Const ch_Teki1_1_V36_Val0_0_1_MAX As Integer = 35

    ''' <summary>
    ''' The En_C, En_L and En_R entries are all 107, matching the pattern of identical values across
    ''' centre, left and right variants.
    ''' </summary>
    Private Const ch_Teki1_1_V18_108_En_C_Val0_0_0_MAX As Integer = 107

    Private Const ch_Teki1_1_V18_108_En_L_Val0_0_0_MAX As Integer = 107

    Private Const ch_Teki1_1_V18_108_En_R_Val0_0_0_MAX As Integer = 107

    Private Const ch_Teki1_1_Setuno_L_V3_Val0_0_0_MAX As Integer = 59

    Private Const ch_Teki1_1_Setuno_R_V3_Val0_0_0_MAX As Integer = 59


    Private Const ch_Teki1_1_BW_V2_Val0_0_0_MAX As Integer = 39


    Private Const ch_Teki1_1_BW_V2_Val1_0_0_MAX As Integer = 39


    Private Const ch_Teki1_1_BW_V2_Val2_0_0_MAX As Integer = 39

    ''' <summary>
    ''' At 8, this is the smallest bound in the block and one of the few that is not one below a
    ''' round figure.
    ''' </summary>
    Private Const ch_Item1_1_MAX As Integer = 8

    ''' <summary>
    ''' This position and delta group has no Active field, unlike the groups above, so any on/off
    ''' state for it has to come from another member.
    ''' </summary>
    Private ch_StaffRoll1_1_Px As Integer
    Private ch_StaffRoll1_1_Py As Integer
    Private ch_StaffRoll1_1_Dx As Integer
    Private ch_StaffRoll1_1_Dy As Integer

    ''' <summary>
    ''' Besides position and delta, this group adds Acnt and Acn, mirroring the pair declared in the
    ''' first field group.
    ''' </summary>
    Private ch_GameOver1_1_Px As Integer
    Private ch_GameOver1_1_Py As Integer
    Private ch_GameOver1_1_Dx As Integer
    Private ch_GameOver1_1_Dy As Integer
    Private ch_GameOver1_1_Acnt As Integer
    Private ch_GameOver1_1_Acn As Integer

    '*** Character部品データ　End***

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A WithEvents field is exposed as a property. Assigning a new control detaches Handles-clause
    ''' handlers from the old instance and attaches them to the new one, and assigning Nothing
    ''' detaches them. Friend access makes these fields reachable from any code in the same
    ''' assembly.
    ''' </summary>
    Friend WithEvents JikiSuu3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu9ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu20ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu50ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JIkiSuu100ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu500ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JikiSuu1000ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The PictureBox fields start as Nothing until assigned, so reading a property through one
    ''' before that assignment raises a NullReferenceException.
    ''' </summary>
    Friend WithEvents PicPlayText00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicPlayText01 As System.Windows.Forms.PictureBox
    Friend WithEvents PicPlayText02 As System.Windows.Forms.PictureBox
    Friend WithEvents PicPlayText03 As System.Windows.Forms.PictureBox
    Friend WithEvents PicPlayText04 As System.Windows.Forms.PictureBox
    Friend WithEvents PicPlayText05 As System.Windows.Forms.PictureBox
    Friend WithEvents PicPlayText06 As System.Windows.Forms.PictureBox
    Friend WithEvents PicPlayText07 As System.Windows.Forms.PictureBox
    Friend WithEvents PicStartText00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicStartText01 As System.Windows.Forms.PictureBox
    Friend WithEvents PicText_GoodLuck_1_1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicText_ThankYou_1_1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicText_GoodShooter_1_1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicText_CGCA_1_1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Hou0_0_0 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Hou0_0 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Hou0_1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Hou0_0_Bkf00 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' This menu item is declared in the middle of the picture box fields. Declaration order has no
    ''' effect on layout, which depends on how each control is added to its parent.
    ''' </summary>
    Friend WithEvents Stage6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PicSt6_Hou0_1_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Hou0_0_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Sfs0_1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Sfs0_2 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Sfs0_3 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Sfs0_0_Bkf00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Sfs0_2_Bkf00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Sfs0_1_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Sfs0_2_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Sfs0_0_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Hou0_1_Val01 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Hou0_0_Val01 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Sfs4_0 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Sfs4_1 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Sfs4_2 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Sfs4_3 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Sfs4_4 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Sfs4_5 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Sfs4_6 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Sfs4_7 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Sfs4_8 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Sfs4_0_Bkf00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Sfs4_4_Bkf00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Sfs4_0_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Sfs4_1_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt6_Sfs4_4_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt7_Fbs0_8 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt7_Fbs0_9 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt7_Fbs0_10 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt7_Fbs0_11 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt7_Fbs0_12 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt7_Fbs0_6_Bkf00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt7_Fbs0_10_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt7_Fbs0_10_Val01 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt7_Fbs0_4_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt7_Fbs0_7_Val00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicSt7_Fbs0_12_Val00 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The sixteen PicCdCg fields run from 00 to 15 as separate variables rather than an array, so
    ''' looping over them requires listing each name or building a collection from them.
    ''' </summary>
    Friend WithEvents PicCdCg00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg01 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg02 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg03 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg04 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg05 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg06 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg07 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg08 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg09 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg10 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg11 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg12 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg13 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg14 As System.Windows.Forms.PictureBox
    Friend WithEvents PicCdCg15 As System.Windows.Forms.PictureBox
    Friend WithEvents PicText_CdCg00 As System.Windows.Forms.PictureBox
    Friend WithEvents PicText_EndCd00 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A menu item declared after the picture boxes, wired like the others through its WithEvents
    ''' field.
    ''' </summary>
    Friend WithEvents StageCdToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PicText_StageNo_1_1 As System.Windows.Forms.PictureBox
End Class
