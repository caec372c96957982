' Fills the form's picture controls with bitmaps read from PNG files under a relative images
' folder, then starts Timer1. Form1_Load is the only member here. It runs once through the Load
' event and assigns each Image property in a fixed sequence. It enables the timer only after the
' last assignment, so timer ticks started by this handler cannot come before the images are in
' place. Paths are resolved against the process's current directory rather than the executable's
' folder, so the program must be started where the images folder is reachable.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once, when the Load event fires before the form is first shown. Each statement is an
    ''' independent assignment, so their order matters only for which file an exception stops at and
    ''' for Timer1 coming last.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Image.FromFile decodes the file and keeps it open until the Image is disposed, so each
        ' PNG loaded here stays locked on disk while the form holds it. The control suffix 00 and
        ' the file suffix 04 differ, so locate assets by file name, not control name.
        PicKabegami00.Image = Image.FromFile("images/Kabegami04.png")
        ' Title and StartText images are plain one-to-one loads: the control name repeats the file
        ' stem with a Pic prefix, the pattern most of the handler follows.
        PicTitle00.Image = Image.FromFile("images/Title00.png")
        ' A missing file makes Image.FromFile throw FileNotFoundException, and a file GDI+ cannot
        ' decode throws OutOfMemoryException. Either ends this handler at that line, and every
        ' later assignment is skipped.
        PicStartText00.Image = Image.FromFile("images/StartText00.png")
        PicStartText01.Image = Image.FromFile("images/StartText01.png")
        ' Eight PlayText images, 00 through 07, each go into their own control. Nothing loops over
        ' these names, so adding a ninth needs both a new control and a new assignment.
        PicPlayText00.Image = Image.FromFile("images/PlayText00.png")
        PicPlayText01.Image = Image.FromFile("images/PlayText01.png")
        PicPlayText02.Image = Image.FromFile("images/PlayText02.png")
        PicPlayText03.Image = Image.FromFile("images/PlayText03.png")
        PicPlayText04.Image = Image.FromFile("images/PlayText04.png")
        PicPlayText05.Image = Image.FromFile("images/PlayText05.png")
        PicPlayText06.Image = Image.FromFile("images/PlayText06.png")
        PicPlayText07.Image = Image.FromFile("images/PlayText07.png")

        ' Back images 0 to 6 use the _0_0 suffix, and only Back6 has a second frame, Back6_0_1,
        ' making eight loads in this group.
        PicBack0_0_0.Image = Image.FromFile("images/Back0_0_0.png")
        PicBack1_0_0.Image = Image.FromFile("images/Back1_0_0.png")
        PicBack2_0_0.Image = Image.FromFile("images/Back2_0_0.png")
        PicBack3_0_0.Image = Image.FromFile("images/Back3_0_0.png")
        PicBack4_0_0.Image = Image.FromFile("images/Back4_0_0.png")
        PicBack5_0_0.Image = Image.FromFile("images/Back5_0_0.png")
        PicBack6_0_0.Image = Image.FromFile("images/Back6_0_0.png")
        PicBack6_0_1.Image = Image.FromFile("images/Back6_0_1.png")

        ' The Back_Wide group mirrors indices 0 to 6 of the Back group but has no second Back6
        ' frame, so it holds seven loads rather than eight.
        PicBack_Wide_0_0_0.Image = Image.FromFile("images/Back_Wide_0_0_0.png")
        PicBack_Wide_1_0_0.Image = Image.FromFile("images/Back_Wide_1_0_0.png")
        PicBack_Wide_2_0_0.Image = Image.FromFile("images/Back_Wide_2_0_0.png")
        PicBack_Wide_3_0_0.Image = Image.FromFile("images/Back_Wide_3_0_0.png")
        PicBack_Wide_4_0_0.Image = Image.FromFile("images/Back_Wide_4_0_0.png")
        PicBack_Wide_5_0_0.Image = Image.FromFile("images/Back_Wide_5_0_0.png")
        PicBack_Wide_6_0_0.Image = Image.FromFile("images/Back_Wide_6_0_0.png")

        ' PicJiki1_1 takes Jiki1.png, and the variants below drop the control's extra _1 from the
        ' file name. For example, PicJiki1_1_Bkf00 reads Jiki1_Bkf00.png.
        PicJiki1_1.Image = Image.FromFile("images/Jiki1.png")
        PicJiki1_1_t1_1.Image = Image.FromFile("images/Jiki1_1_t1_1.png")
        PicJiki1_1_Bkf00.Image = Image.FromFile("images/Jiki1_Bkf00.png")
        ' Shot images come in four steps, 00, 10, 20 and 30. Each is followed immediately by its
        ' _Stf00 companion, giving eight loads kept in matching pairs.
        PicJiki1_1_Shot00.Image = Image.FromFile("images/Jiki1_Shot00.png")
        PicJiki1_1_Shot00_Stf00.Image = Image.FromFile("images/Jiki1_Shot00_Stf00.png")
        PicJiki1_1_Shot10.Image = Image.FromFile("images/Jiki1_Shot10.png")
        PicJiki1_1_Shot10_Stf00.Image = Image.FromFile("images/Jiki1_Shot10_Stf00.png")
        PicJiki1_1_Shot20.Image = Image.FromFile("images/Jiki1_Shot20.png")
        PicJiki1_1_Shot20_Stf00.Image = Image.FromFile("images/Jiki1_Shot20_Stf00.png")
        PicJiki1_1_Shot30.Image = Image.FromFile("images/Jiki1_Shot30.png")
        PicJiki1_1_Shot30_Stf00.Image = Image.FromFile("images/Jiki1_Shot30_Stf00.png")
        ' The control and file names share only their digits here: PicJiki1_1_Kou1_1_1 is filled
        ' from blade1_1.png.
        PicJiki1_1_Kou1_1_1.Image = Image.FromFile("images/blade1_1.png")

        ' Two single images whose control and file stems match exactly.
        PicZsBon_h14.Image = Image.FromFile("images/ZsBon_h14.png")
        PicHahenen_0_7.Image = Image.FromFile("images/Hahenen_0_7.png")

        ' The pic and Pic prefixes in this group are only a spelling difference, because Visual
        ' Basic matches identifiers without regard to case.
        picMyshot1yg.Image = Image.FromFile("images/Myshot1yg.png")
        PicMyshot1ygy.Image = Image.FromFile("images/Myshot1ygy.png")
        picMyshot1ygg.Image = Image.FromFile("images/Myshot1ygg.png")
        picMyshot1ygg_l.Image = Image.FromFile("images/Myshot1ygg_l.png")
        ' PicMyshot1yg_h reads Myshot1ygh.png, without the underscore, while picMyshot1ygg_l keeps
        ' the underscore in its file name.
        PicMyshot1yg_h.Image = Image.FromFile("images/Myshot1ygh.png")

        ' Zbak5b, Zbak5b_y and Zbak5bb are three separate files, each loaded into its own control.
        PicZbak5b.Image = Image.FromFile("images/Zbak5b.png")
        PicZbak5b_y.Image = Image.FromFile("images/Zbak5b_y.png")
        PicZbak5bb.Image = Image.FromFile("images/Zbak5bb.png")
        ' Each PicTeki1_0_N control reads SzakN.png for N from 1 to 12, plus an 8o variant.
        ' Control and file numbers agree throughout; for example, PicTeki1_0_7 reads Szak7.png.
        PicTeki1_0_1.Image = Image.FromFile("images/Szak1.png")
        ' Szak1 has two Bkf frames and no Val frames. Szak2, Szak4, Szak5 and Szak6 have no
        ' variants and get a single load each.
        PicTeki1_0_1_Bkf00.Image = Image.FromFile("images/Szak1_Bkf00.png")
        PicTeki1_0_1_Bkf01.Image = Image.FromFile("images/Szak1_Bkf01.png")
        PicTeki1_0_2.Image = Image.FromFile("images/Szak2.png")
        PicTeki1_0_3.Image = Image.FromFile("images/Szak3.png")
        PicTeki1_0_3_Bkf00.Image = Image.FromFile("images/Szak3_Bkf00.png")
        PicTeki1_0_3_Bkf01.Image = Image.FromFile("images/Szak3_Bkf01.png")
        PicTeki1_0_4.Image = Image.FromFile("images/Szak4.png")
        PicTeki1_0_5.Image = Image.FromFile("images/Szak5.png")
        PicTeki1_0_6.Image = Image.FromFile("images/Szak6.png")
        PicTeki1_0_7.Image = Image.FromFile("images/Szak7.png")
        PicTeki1_0_7_Bkf00.Image = Image.FromFile("images/Szak7_Bkf00.png")
        ' Szak7 carries one Bkf frame and three Val frames, Val00 to Val02. Szak8, Szak10 and
        ' Szak11 use the same three Val numbers.
        PicTeki1_0_7_Val00.Image = Image.FromFile("images/Szak7_Val00.png")
        PicTeki1_0_7_Val01.Image = Image.FromFile("images/Szak7_Val01.png")
        PicTeki1_0_7_Val02.Image = Image.FromFile("images/Szak7_Val02.png")
        PicTeki1_0_8.Image = Image.FromFile("images/Szak8.png")
        PicTeki1_0_8_Bkf00.Image = Image.FromFile("images/Szak8_Bkf00.png")
        PicTeki1_0_8_Val00.Image = Image.FromFile("images/Szak8_Val00.png")
        PicTeki1_0_8_Val01.Image = Image.FromFile("images/Szak8_Val01.png")
        PicTeki1_0_8_Val02.Image = Image.FromFile("images/Szak8_Val02.png")
        ' Szak8o is loaded as its own base image with two Bkf frames, separate from Szak8 and its
        ' variants.
        PicTeki1_0_8o.Image = Image.FromFile("images/Szak8o.png")
        PicTeki1_0_8o_Bkf00.Image = Image.FromFile("images/Szak8o_Bkf00.png")
        PicTeki1_0_8o_Bkf01.Image = Image.FromFile("images/Szak8o_Bkf01.png")
        ' Szak9 and Szak12 each have three Bkf frames, 00 to 02, and no Val frames. Szak10 has two
        ' Bkf frames plus Val00 to Val02.
        PicTeki1_0_9.Image = Image.FromFile("images/Szak9.png")
        PicTeki1_0_9_Bkf00.Image = Image.FromFile("images/Szak9_Bkf00.png")
        PicTeki1_0_9_Bkf01.Image = Image.FromFile("images/Szak9_Bkf01.png")
        PicTeki1_0_9_Bkf02.Image = Image.FromFile("images/Szak9_Bkf02.png")
        PicTeki1_0_10.Image = Image.FromFile("images/Szak10.png")
        PicTeki1_0_10_Bkf00.Image = Image.FromFile("images/Szak10_Bkf00.png")
        PicTeki1_0_10_Bkf01.Image = Image.FromFile("images/Szak10_Bkf01.png")
        PicTeki1_0_10_Val00.Image = Image.FromFile("images/Szak10_Val00.png")
        PicTeki1_0_10_Val01.Image = Image.FromFile("images/Szak10_Val01.png")
        PicTeki1_0_10_Val02.Image = Image.FromFile("images/Szak10_Val02.png")
        PicTeki1_0_11.Image = Image.FromFile("images/Szak11.png")
        PicTeki1_0_11_Bkf00.Image = Image.FromFile("images/Szak11_Bkf00.png")
        PicTeki1_0_11_Val00.Image = Image.FromFile("images/Szak11_Val00.png")
        PicTeki1_0_11_Val01.Image = Image.FromFile("images/Szak11_Val01.png")
        PicTeki1_0_11_Val02.Image = Image.FromFile("images/Szak11_Val02.png")
        PicTeki1_0_12.Image = Image.FromFile("images/Szak12.png")
        PicTeki1_0_12_Bkf00.Image = Image.FromFile("images/Szak12_Bkf00.png")
        PicTeki1_0_12_Bkf01.Image = Image.FromFile("images/Szak12_Bkf01.png")
        PicTeki1_0_12_Bkf02.Image = Image.FromFile("images/Szak12_Bkf02.png")

        ' Six K_Hou_0 bases differ only in their suffixes. 0000, 000, 00 and 0 are four distinct
        ' files, as are 1 and 2, so a wrong zero count loads a different image or throws.
        PicK_Hou_0_0000.Image = Image.FromFile("images/K_Hou_0_0000.png")
        PicK_Hou_0_000.Image = Image.FromFile("images/K_Hou_0_000.png")
        PicK_Hou_0_00.Image = Image.FromFile("images/K_Hou_0_00.png")
        PicK_Hou_0_0.Image = Image.FromFile("images/K_Hou_0_0.png")
        PicK_Hou_0_1.Image = Image.FromFile("images/K_Hou_0_1.png")
        PicK_Hou_0_2.Image = Image.FromFile("images/K_Hou_0_2.png")

        ' K_Hou_0_000 is the only zero-suffixed base here with a Val frame.
        PicK_Hou_0_000_Val00.Image = Image.FromFile("images/K_Hou_0_000_Val00.png")

        ' K_Hou_0_2 has Val01, Val002, Val02, Val04, Val05 and Val06. Val002 and Val02 are
        ' separate files, and there is no Val03.
        PicK_Hou_0_2_Val01.Image = Image.FromFile("images/K_Hou_0_2_Val01.png")
        PicK_Hou_0_2_Val002.Image = Image.FromFile("images/K_Hou_0_2_Val002.png")
        PicK_Hou_0_2_Val02.Image = Image.FromFile("images/K_Hou_0_2_Val02.png")
        PicK_Hou_0_2_Val04.Image = Image.FromFile("images/K_Hou_0_2_Val04.png")
        PicK_Hou_0_2_Val05.Image = Image.FromFile("images/K_Hou_0_2_Val05.png")
        PicK_Hou_0_2_Val06.Image = Image.FromFile("images/K_Hou_0_2_Val06.png")

        ' K_Hou_0_02 is a different base from K_Hou_0_2. It repeats the same Val set except Val01,
        ' giving one base and five variants.
        PicK_Hou_0_02.Image = Image.FromFile("images/K_Hou_0_02.png")
        PicK_Hou_0_02_Val002.Image = Image.FromFile("images/K_Hou_0_02_Val002.png")
        PicK_Hou_0_02_Val02.Image = Image.FromFile("images/K_Hou_0_02_Val02.png")
        PicK_Hou_0_02_Val04.Image = Image.FromFile("images/K_Hou_0_02_Val04.png")
        PicK_Hou_0_02_Val05.Image = Image.FromFile("images/K_Hou_0_02_Val05.png")
        PicK_Hou_0_02_Val06.Image = Image.FromFile("images/K_Hou_0_02_Val06.png")

        ' Each PicTeki2_0_N control reads BossN.png for N from 11 to 15, 24 loads in all. Boss11
        ' has Val04 but no Val03, and Boss12 and Boss15 have no Bkf frame.
        PicTeki2_0_11.Image = Image.FromFile("images/Boss11.png")
        PicTeki2_0_11_Bkf00.Image = Image.FromFile("images/Boss11_Bkf00.png")
        PicTeki2_0_11_Val00.Image = Image.FromFile("images/Boss11_Val00.png")
        PicTeki2_0_11_Val01.Image = Image.FromFile("images/Boss11_Val01.png")
        PicTeki2_0_11_Val02.Image = Image.FromFile("images/Boss11_Val02.png")
        PicTeki2_0_11_Val04.Image = Image.FromFile("images/Boss11_Val04.png")
        PicTeki2_0_12.Image = Image.FromFile("images/Boss12.png")
        PicTeki2_0_12_Val00.Image = Image.FromFile("images/Boss12_Val00.png")
        PicTeki2_0_12_Val01.Image = Image.FromFile("images/Boss12_Val01.png")
        PicTeki2_0_12_Val02.Image = Image.FromFile("images/Boss12_Val02.png")
        PicTeki2_0_13.Image = Image.FromFile("images/Boss13.png")
        PicTeki2_0_13_Bkf00.Image = Image.FromFile("images/Boss13_Bkf00.png")
        PicTeki2_0_13_Val00.Image = Image.FromFile("images/Boss13_Val00.png")
        PicTeki2_0_13_Val01.Image = Image.FromFile("images/Boss13_Val01.png")
        PicTeki2_0_13_Val02.Image = Image.FromFile("images/Boss13_Val02.png")
        PicTeki2_0_14.Image = Image.FromFile("images/Boss14.png")
        PicTeki2_0_14_Bkf00.Image = Image.FromFile("images/Boss14_Bkf00.png")
        PicTeki2_0_14_Val00.Image = Image.FromFile("images/Boss14_Val00.png")
        PicTeki2_0_14_Val01.Image = Image.FromFile("images/Boss14_Val01.png")
        PicTeki2_0_14_Val02.Image = Image.FromFile("images/Boss14_Val02.png")
        PicTeki2_0_15.Image = Image.FromFile("images/Boss15.png")
        PicTeki2_0_15_Val00.Image = Image.FromFile("images/Boss15_Val00.png")
        PicTeki2_0_15_Val01.Image = Image.FromFile("images/Boss15_Val01.png")
        PicTeki2_0_15_Val02.Image = Image.FromFile("images/Boss15_Val02.png")


        ' A single Val image loaded from Val15.png, with no base image of its own in this handler.
        PicVal15.Image = Image.FromFile("images/Val15.png")

        ' The Item, Kiroku and Ranking images keep the same 0_0 or 0_1 suffix in both control and
        ' file name.
        PicItem0_0.Image = Image.FromFile("images/Item0_0.png")
        PicKiroku0_1.Image = Image.FromFile("images/Kiroku0_1.png")
        PicRanking0_1.Image = Image.FromFile("images/Ranking0_1.png")

        ' One image whose control and file stems match.
        PicKz_Staff_00.Image = Image.FromFile("images/Kz_Staff_00.png")

        ' PicLayerImage1_1 is filled from LayerCg16.png. The names do not match, so the number 16
        ' appears only in the path.
        PicLayerImage1_1.Image = Image.FromFile("images/LayerCg16.png")

        ' The four Cd_Im images are numbered 1 to 4, with no index 0.
        PicCd_Im_0_1.Image = Image.FromFile("images/Cd_Im_0_1.png")
        PicCd_Im_0_2.Image = Image.FromFile("images/Cd_Im_0_2.png")
        PicCd_Im_0_3.Image = Image.FromFile("images/Cd_Im_0_3.png")
        PicCd_Im_0_4.Image = Image.FromFile("images/Cd_Im_0_4.png")

        ' The EndText images run from 1 to 3, again starting at 1.
        PicEndText0_1.Image = Image.FromFile("images/EndText0_1.png")
        PicEndText0_2.Image = Image.FromFile("images/EndText0_2.png")
        PicEndText0_3.Image = Image.FromFile("images/EndText0_3.png")

        ' Here the control name drops the Text_ prefix of the file: PicGameStart1_1 reads
        ' Text_GameStart_1_1.png. PicText_StageNo_1_1 keeps the prefix.
        PicGameStart1_1.Image = Image.FromFile("images/Text_GameStart_1_1.png")

        PicText_StageNo_1_1.Image = Image.FromFile("images/Text_StageNo_1_1.png")
        PicWarning1_1.Image = Image.FromFile("images/Text_Warning_1_1.png")

        ' PicGameClear1_1 and PicGameOver1_1 also drop the Text_ prefix that their files carry.
        PicGameClear1_1.Image = Image.FromFile("images/Text_GameClear_1_1.png")
        PicGameOver1_1.Image = Image.FromFile("images/Text_GameOver_1_1.png")

        ' Two NextStage images, 1_1 and 1_2, also drop the Text_ prefix in their control names.
        PicNextStage1_1.Image = Image.FromFile("images/Text_NextStage_1_1.png")
        PicNextStage1_2.Image = Image.FromFile("images/Text_NextStage_1_2.png")

        ' PicJikiSuu1234 reads JikiSuu01.png, so the digits in the control name do not appear in
        ' the path.
        PicJikiSuu1234.Image = Image.FromFile("images/JikiSuu01.png")


        ' Five single images. The four Text_ images keep the prefix in both control and file name,
        ' unlike the Text_ images above.
        PicGameOver_J01.Image = Image.FromFile("images/GameOver_J01.png")
        PicText_GoodLuck_1_1.Image = Image.FromFile("images/Text_GoodLuck_1_1.png")
        PicText_ThankYou_1_1.Image = Image.FromFile("images/Text_ThankYou_1_1.png")
        PicText_GoodShooter_1_1.Image = Image.FromFile("images/Text_GoodShooter_1_1.png")
        PicText_CGCA_1_1.Image = Image.FromFile("images/Text_CGCA_1_1.png")

        ' There are three St6_Hou0 bases: 0_0_0, 0_0 and 0_1. 0_0_0 and 0_0 are distinct files
        ' despite the shared prefix.
        PicSt6_Hou0_0_0.Image = Image.FromFile("images/St6_Hou0_0_0.png")
        PicSt6_Hou0_0.Image = Image.FromFile("images/St6_Hou0_0.png")
        PicSt6_Hou0_1.Image = Image.FromFile("images/St6_Hou0_1.png")

        ' St6_Hou0_0 has one Bkf and two Val frames, and St6_Hou0_1 has two Val frames.
        ' St6_Hou0_0_0 has no variants.
        PicSt6_Hou0_0_Bkf00.Image = Image.FromFile("images/St6_Hou0_0_Bkf00.png")
        PicSt6_Hou0_0_Val00.Image = Image.FromFile("images/St6_Hou0_0_Val00.png")
        PicSt6_Hou0_0_Val01.Image = Image.FromFile("images/St6_Hou0_0_Val01.png")
        PicSt6_Hou0_1_Val00.Image = Image.FromFile("images/St6_Hou0_1_Val00.png")
        PicSt6_Hou0_1_Val01.Image = Image.FromFile("images/St6_Hou0_1_Val01.png")

        ' St6_Sfs0 has bases 1 to 3, yet its variants include index 0. A variant number here does
        ' not need a loaded base with the same number.
        PicSt6_Sfs0_1.Image = Image.FromFile("images/St6_Sfs0_1.png")
        PicSt6_Sfs0_2.Image = Image.FromFile("images/St6_Sfs0_2.png")
        PicSt6_Sfs0_3.Image = Image.FromFile("images/St6_Sfs0_3.png")

        ' Bkf frames exist for 0 and 2, and each of 0, 1 and 2 has one Val00.
        PicSt6_Sfs0_0_Bkf00.Image = Image.FromFile("images/St6_Sfs0_0_Bkf00.png")
        PicSt6_Sfs0_2_Bkf00.Image = Image.FromFile("images/St6_Sfs0_2_Bkf00.png")
        PicSt6_Sfs0_0_Val00.Image = Image.FromFile("images/St6_Sfs0_0_Val00.png")
        PicSt6_Sfs0_1_Val00.Image = Image.FromFile("images/St6_Sfs0_1_Val00.png")
        PicSt6_Sfs0_2_Val00.Image = Image.FromFile("images/St6_Sfs0_2_Val00.png")

        ' St6_Sfs4 has a full run of bases 0 to 8, nine loads, followed by twelve variants.
        PicSt6_Sfs4_0.Image = Image.FromFile("images/St6_Sfs4_0.png")
        PicSt6_Sfs4_1.Image = Image.FromFile("images/St6_Sfs4_1.png")
        PicSt6_Sfs4_2.Image = Image.FromFile("images/St6_Sfs4_2.png")
        PicSt6_Sfs4_3.Image = Image.FromFile("images/St6_Sfs4_3.png")
        PicSt6_Sfs4_4.Image = Image.FromFile("images/St6_Sfs4_4.png")
        PicSt6_Sfs4_5.Image = Image.FromFile("images/St6_Sfs4_5.png")
        PicSt6_Sfs4_6.Image = Image.FromFile("images/St6_Sfs4_6.png")
        PicSt6_Sfs4_7.Image = Image.FromFile("images/St6_Sfs4_7.png")
        PicSt6_Sfs4_8.Image = Image.FromFile("images/St6_Sfs4_8.png")

        ' Bkf frames exist only for 0 and 4. Bases 3 and 4 have three Val frames each, and 0, 1, 5
        ' and 8 have one each, for twelve variants in total.
        PicSt6_Sfs4_0_Bkf00.Image = Image.FromFile("images/St6_Sfs4_0_Bkf00.png")
        PicSt6_Sfs4_4_Bkf00.Image = Image.FromFile("images/St6_Sfs4_4_Bkf00.png")
        PicSt6_Sfs4_0_Val00.Image = Image.FromFile("images/St6_Sfs4_0_Val00.png")
        PicSt6_Sfs4_1_Val00.Image = Image.FromFile("images/St6_Sfs4_1_Val00.png")
        PicSt6_Sfs4_3_Val00.Image = Image.FromFile("images/St6_Sfs4_3_Val00.png")
        PicSt6_Sfs4_3_Val01.Image = Image.FromFile("images/St6_Sfs4_3_Val01.png")
        PicSt6_Sfs4_3_Val02.Image = Image.FromFile("images/St6_Sfs4_3_Val02.png")
        PicSt6_Sfs4_4_Val00.Image = Image.FromFile("images/St6_Sfs4_4_Val00.png")
        PicSt6_Sfs4_4_Val01.Image = Image.FromFile("images/St6_Sfs4_4_Val01.png")
        PicSt6_Sfs4_4_Val02.Image = Image.FromFile("images/St6_Sfs4_4_Val02.png")
        PicSt6_Sfs4_5_Val00.Image = Image.FromFile("images/St6_Sfs4_5_Val00.png")
        PicSt6_Sfs4_8_Val00.Image = Image.FromFile("images/St6_Sfs4_8_Val00.png")

        ' St6_Sfs5 also has nine bases, 0 to 8, each a single load.
        PicSt6_Sfs5_0.Image = Image.FromFile("images/St6_Sfs5_0.png")
        PicSt6_Sfs5_1.Image = Image.FromFile("images/St6_Sfs5_1.png")
        PicSt6_Sfs5_2.Image = Image.FromFile("images/St6_Sfs5_2.png")
        PicSt6_Sfs5_3.Image = Image.FromFile("images/St6_Sfs5_3.png")
        PicSt6_Sfs5_4.Image = Image.FromFile("images/St6_Sfs5_4.png")
        PicSt6_Sfs5_5.Image = Image.FromFile("images/St6_Sfs5_5.png")
        PicSt6_Sfs5_6.Image = Image.FromFile("images/St6_Sfs5_6.png")
        PicSt6_Sfs5_7.Image = Image.FromFile("images/St6_Sfs5_7.png")
        PicSt6_Sfs5_8.Image = Image.FromFile("images/St6_Sfs5_8.png")

        ' The variant order here is not numeric: Sfs5_4_Bkf00 comes before Sfs5_3_Val00. Each line
        ' is independent, so order only decides which failing load is hit first. This group holds
        ' twelve variants.
        PicSt6_Sfs5_1_Bkf00.Image = Image.FromFile("images/St6_Sfs5_1_Bkf00.png")
        PicSt6_Sfs5_1_Val00.Image = Image.FromFile("images/St6_Sfs5_1_Val00.png")
        PicSt6_Sfs5_1_Val01.Image = Image.FromFile("images/St6_Sfs5_1_Val01.png")
        PicSt6_Sfs5_4_Bkf00.Image = Image.FromFile("images/St6_Sfs5_4_Bkf00.png")
        PicSt6_Sfs5_3_Val00.Image = Image.FromFile("images/St6_Sfs5_3_Val00.png")
        PicSt6_Sfs5_3_Val01.Image = Image.FromFile("images/St6_Sfs5_3_Val01.png")
        PicSt6_Sfs5_3_Val02.Image = Image.FromFile("images/St6_Sfs5_3_Val02.png")
        PicSt6_Sfs5_3_Val03.Image = Image.FromFile("images/St6_Sfs5_3_Val03.png")
        PicSt6_Sfs5_4_Val00.Image = Image.FromFile("images/St6_Sfs5_4_Val00.png")
        PicSt6_Sfs5_4_Val01.Image = Image.FromFile("images/St6_Sfs5_4_Val01.png")
        PicSt6_Sfs5_5_Val00.Image = Image.FromFile("images/St6_Sfs5_5_Val00.png")
        PicSt6_Sfs5_8_Val00.Image = Image.FromFile("images/St6_Sfs5_8_Val00.png")

        ' St6_Sfs6 has plain bases 0 to 2 and o-suffixed bases 3o to 5o. No plain 3, 4 or 5 is
        ' loaded.
        PicSt6_Sfs6_0.Image = Image.FromFile("images/St6_Sfs6_0.png")
        PicSt6_Sfs6_1.Image = Image.FromFile("images/St6_Sfs6_1.png")
        PicSt6_Sfs6_2.Image = Image.FromFile("images/St6_Sfs6_2.png")
        PicSt6_Sfs6_3o.Image = Image.FromFile("images/St6_Sfs6_3o.png")
        PicSt6_Sfs6_4o.Image = Image.FromFile("images/St6_Sfs6_4o.png")
        PicSt6_Sfs6_5o.Image = Image.FromFile("images/St6_Sfs6_5o.png")

        ' Base 0 has two Bkf frames and Val00. Base 1 has Val00 and Val03 only, base 2 has Val00
        ' to Val04, 3o has three Val frames, 4o has two, and 5o has none: fifteen variants.
        PicSt6_Sfs6_0_Bkf00.Image = Image.FromFile("images/St6_Sfs6_0_Bkf00.png")
        PicSt6_Sfs6_0_Bkf01.Image = Image.FromFile("images/St6_Sfs6_0_Bkf01.png")
        PicSt6_Sfs6_0_Val00.Image = Image.FromFile("images/St6_Sfs6_0_Val00.png")
        PicSt6_Sfs6_1_Val00.Image = Image.FromFile("images/St6_Sfs6_1_Val00.png")
        PicSt6_Sfs6_1_Val03.Image = Image.FromFile("images/St6_Sfs6_1_Val03.png")
        PicSt6_Sfs6_2_Val00.Image = Image.FromFile("images/St6_Sfs6_2_Val00.png")
        PicSt6_Sfs6_2_Val01.Image = Image.FromFile("images/St6_Sfs6_2_Val01.png")
        PicSt6_Sfs6_2_Val02.Image = Image.FromFile("images/St6_Sfs6_2_Val02.png")
        PicSt6_Sfs6_2_Val03.Image = Image.FromFile("images/St6_Sfs6_2_Val03.png")
        PicSt6_Sfs6_2_Val04.Image = Image.FromFile("images/St6_Sfs6_2_Val04.png")
        PicSt6_Sfs6_3o_Val00.Image = Image.FromFile("images/St6_Sfs6_3o_Val00.png")
        PicSt6_Sfs6_3o_Val01.Image = Image.FromFile("images/St6_Sfs6_3o_Val01.png")
        PicSt6_Sfs6_3o_Val02.Image = Image.FromFile("images/St6_Sfs6_3o_Val02.png")
        PicSt6_Sfs6_4o_Val00.Image = Image.FromFile("images/St6_Sfs6_4o_Val00.png")
        PicSt6_Sfs6_4o_Val01.Image = Image.FromFile("images/St6_Sfs6_4o_Val01.png")

        ' St6_Sfs7 mixes plain bases 0 and 1 with 2o and 3o.
        PicSt6_Sfs7_0.Image = Image.FromFile("images/St6_Sfs7_0.png")
        PicSt6_Sfs7_1.Image = Image.FromFile("images/St6_Sfs7_1.png")
        PicSt6_Sfs7_2o.Image = Image.FromFile("images/St6_Sfs7_2o.png")
        PicSt6_Sfs7_3o.Image = Image.FromFile("images/St6_Sfs7_3o.png")

        ' Base 0 has two Bkf frames and only Val01, base 1 has only Val02, 2o has a Bkf frame and
        ' two Val frames, and 3o has Val00.
        PicSt6_Sfs7_0_Bkf00.Image = Image.FromFile("images/St6_Sfs7_0_Bkf00.png")
        PicSt6_Sfs7_0_Bkf01.Image = Image.FromFile("images/St6_Sfs7_0_Bkf01.png")
        PicSt6_Sfs7_2o_Bkf00.Image = Image.FromFile("images/St6_Sfs7_2o_Bkf00.png")
        PicSt6_Sfs7_0_Val01.Image = Image.FromFile("images/St6_Sfs7_0_Val01.png")
        PicSt6_Sfs7_1_Val02.Image = Image.FromFile("images/St6_Sfs7_1_Val02.png")
        PicSt6_Sfs7_2o_Val00.Image = Image.FromFile("images/St6_Sfs7_2o_Val00.png")
        PicSt6_Sfs7_2o_Val01.Image = Image.FromFile("images/St6_Sfs7_2o_Val01.png")
        PicSt6_Sfs7_3o_Val00.Image = Image.FromFile("images/St6_Sfs7_3o_Val00.png")


        ' ステージ７のシーン用の画像ファイル

        PicSt7_Sfs0_0.Image = Image.FromFile("images/St7_Sfs0_0.png")
        ' St7_Sfs0 has bases 0 to 3, each listed ahead of the variant block that follows, in the
        ' same layout as the St6 groups.
        PicSt7_Sfs0_1.Image = Image.FromFile("images/St7_Sfs0_1.png")
        PicSt7_Sfs0_2.Image = Image.FromFile("images/St7_Sfs0_2.png")
        PicSt7_Sfs0_3.Image = Image.FromFile("images/St7_Sfs0_3.png")

        ' Only base 3 has a Bkf frame. Base 0 has three Val frames, and bases 1 and 2 have one
        ' each.
        PicSt7_Sfs0_3_Bkf00.Image = Image.FromFile("images/St7_Sfs0_3_Bkf00.png")
        PicSt7_Sfs0_0_Val00.Image = Image.FromFile("images/St7_Sfs0_0_Val00.png")
        PicSt7_Sfs0_0_Val01.Image = Image.FromFile("images/St7_Sfs0_0_Val01.png")
        PicSt7_Sfs0_0_Val02.Image = Image.FromFile("images/St7_Sfs0_0_Val02.png")
        PicSt7_Sfs0_1_Val00.Image = Image.FromFile("images/St7_Sfs0_1_Val00.png")
        PicSt7_Sfs0_2_Val00.Image = Image.FromFile("images/St7_Sfs0_2_Val00.png")


        ' St7_Sfs1 has two bases. Base 1 carries six Val frames, 00 to 05, while base 0 has one
        ' Bkf and one Val.
        PicSt7_Sfs1_0.Image = Image.FromFile("images/St7_Sfs1_0.png")
        PicSt7_Sfs1_1.Image = Image.FromFile("images/St7_Sfs1_1.png")

        PicSt7_Sfs1_0_Bkf00.Image = Image.FromFile("images/St7_Sfs1_0_Bkf00.png")
        PicSt7_Sfs1_0_Val00.Image = Image.FromFile("images/St7_Sfs1_0_Val00.png")
        PicSt7_Sfs1_1_Val00.Image = Image.FromFile("images/St7_Sfs1_1_Val00.png")
        PicSt7_Sfs1_1_Val01.Image = Image.FromFile("images/St7_Sfs1_1_Val01.png")
        PicSt7_Sfs1_1_Val02.Image = Image.FromFile("images/St7_Sfs1_1_Val02.png")
        PicSt7_Sfs1_1_Val03.Image = Image.FromFile("images/St7_Sfs1_1_Val03.png")
        PicSt7_Sfs1_1_Val04.Image = Image.FromFile("images/St7_Sfs1_1_Val04.png")
        PicSt7_Sfs1_1_Val05.Image = Image.FromFile("images/St7_Sfs1_1_Val05.png")


        ' St7_Sfs2 bases start at 1, but variants for index 0 are loaded too.
        PicSt7_Sfs2_1.Image = Image.FromFile("images/St7_Sfs2_1.png")
        PicSt7_Sfs2_2.Image = Image.FromFile("images/St7_Sfs2_2.png")

        ' Index 0 has two Bkf and four Val frames, base 1 has five Val frames, and base 2 has two,
        ' for thirteen variants.
        PicSt7_Sfs2_0_Bkf00.Image = Image.FromFile("images/St7_Sfs2_0_Bkf00.png")
        PicSt7_Sfs2_0_Bkf01.Image = Image.FromFile("images/St7_Sfs2_0_Bkf01.png")
        PicSt7_Sfs2_0_Val00.Image = Image.FromFile("images/St7_Sfs2_0_Val00.png")
        PicSt7_Sfs2_0_Val01.Image = Image.FromFile("images/St7_Sfs2_0_Val01.png")
        PicSt7_Sfs2_0_Val02.Image = Image.FromFile("images/St7_Sfs2_0_Val02.png")
        PicSt7_Sfs2_0_Val03.Image = Image.FromFile("images/St7_Sfs2_0_Val03.png")
        PicSt7_Sfs2_1_Val00.Image = Image.FromFile("images/St7_Sfs2_1_Val00.png")
        PicSt7_Sfs2_1_Val01.Image = Image.FromFile("images/St7_Sfs2_1_Val01.png")
        PicSt7_Sfs2_1_Val02.Image = Image.FromFile("images/St7_Sfs2_1_Val02.png")
        PicSt7_Sfs2_1_Val03.Image = Image.FromFile("images/St7_Sfs2_1_Val03.png")
        PicSt7_Sfs2_1_Val04.Image = Image.FromFile("images/St7_Sfs2_1_Val04.png")
        PicSt7_Sfs2_2_Val00.Image = Image.FromFile("images/St7_Sfs2_2_Val00.png")
        PicSt7_Sfs2_2_Val01.Image = Image.FromFile("images/St7_Sfs2_2_Val01.png")


        ' St7_Sfs3 has bases 0 and 1. Base 0 has one Bkf and four Val frames, and base 1 has two
        ' Val frames.
        PicSt7_Sfs3_0.Image = Image.FromFile("images/St7_Sfs3_0.png")
        PicSt7_Sfs3_1.Image = Image.FromFile("images/St7_Sfs3_1.png")

        PicSt7_Sfs3_0_Bkf00.Image = Image.FromFile("images/St7_Sfs3_0_Bkf00.png")
        PicSt7_Sfs3_0_Val00.Image = Image.FromFile("images/St7_Sfs3_0_Val00.png")
        PicSt7_Sfs3_0_Val01.Image = Image.FromFile("images/St7_Sfs3_0_Val01.png")
        PicSt7_Sfs3_0_Val02.Image = Image.FromFile("images/St7_Sfs3_0_Val02.png")
        PicSt7_Sfs3_0_Val03.Image = Image.FromFile("images/St7_Sfs3_0_Val03.png")
        PicSt7_Sfs3_1_Val00.Image = Image.FromFile("images/St7_Sfs3_1_Val00.png")
        PicSt7_Sfs3_1_Val01.Image = Image.FromFile("images/St7_Sfs3_1_Val01.png")

        ' St7_Sfs4 loads only bases 2 and 3, while its variants cover 0, 1 and 3. Index 0 alone
        ' has two Bkf and seven Val frames, 00 to 06.
        PicSt7_Sfs4_2.Image = Image.FromFile("images/St7_Sfs4_2.png")
        PicSt7_Sfs4_3.Image = Image.FromFile("images/St7_Sfs4_3.png")

        PicSt7_Sfs4_0_Bkf00.Image = Image.FromFile("images/St7_Sfs4_0_Bkf00.png")
        PicSt7_Sfs4_0_Bkf01.Image = Image.FromFile("images/St7_Sfs4_0_Bkf01.png")
        PicSt7_Sfs4_0_Val00.Image = Image.FromFile("images/St7_Sfs4_0_Val00.png")
        PicSt7_Sfs4_0_Val01.Image = Image.FromFile("images/St7_Sfs4_0_Val01.png")
        PicSt7_Sfs4_0_Val02.Image = Image.FromFile("images/St7_Sfs4_0_Val02.png")
        PicSt7_Sfs4_0_Val03.Image = Image.FromFile("images/St7_Sfs4_0_Val03.png")
        PicSt7_Sfs4_0_Val04.Image = Image.FromFile("images/St7_Sfs4_0_Val04.png")
        PicSt7_Sfs4_0_Val05.Image = Image.FromFile("images/St7_Sfs4_0_Val05.png")
        PicSt7_Sfs4_0_Val06.Image = Image.FromFile("images/St7_Sfs4_0_Val06.png")
        PicSt7_Sfs4_1_Val00.Image = Image.FromFile("images/St7_Sfs4_1_Val00.png")
        PicSt7_Sfs4_3_Val00.Image = Image.FromFile("images/St7_Sfs4_3_Val00.png")

        ' St7_Sfs5 has bases 2 to 5. Bkf frames exist for 2 and 3, and Val frames for 0, 1, 3 and
        ' 5, so index 0 and 1 variants load without their bases.
        PicSt7_Sfs5_2.Image = Image.FromFile("images/St7_Sfs5_2.png")
        PicSt7_Sfs5_3.Image = Image.FromFile("images/St7_Sfs5_3.png")
        PicSt7_Sfs5_4.Image = Image.FromFile("images/St7_Sfs5_4.png")
        PicSt7_Sfs5_5.Image = Image.FromFile("images/St7_Sfs5_5.png")

        PicSt7_Sfs5_2_Bkf00.Image = Image.FromFile("images/St7_Sfs5_2_Bkf00.png")
        PicSt7_Sfs5_3_Bkf00.Image = Image.FromFile("images/St7_Sfs5_3_Bkf00.png")
        PicSt7_Sfs5_0_Val00.Image = Image.FromFile("images/St7_Sfs5_0_Val00.png")
        PicSt7_Sfs5_0_Val01.Image = Image.FromFile("images/St7_Sfs5_0_Val01.png")
        PicSt7_Sfs5_0_Val02.Image = Image.FromFile("images/St7_Sfs5_0_Val02.png")
        PicSt7_Sfs5_1_Val00.Image = Image.FromFile("images/St7_Sfs5_1_Val00.png")
        PicSt7_Sfs5_3_Val00.Image = Image.FromFile("images/St7_Sfs5_3_Val00.png")
        PicSt7_Sfs5_3_Val01.Image = Image.FromFile("images/St7_Sfs5_3_Val01.png")
        PicSt7_Sfs5_3_Val02.Image = Image.FromFile("images/St7_Sfs5_3_Val02.png")
        PicSt7_Sfs5_5_Val00.Image = Image.FromFile("images/St7_Sfs5_5_Val00.png")

        ' St7_Sfs6 has bases 4 to 8, five loads.
        PicSt7_Sfs6_4.Image = Image.FromFile("images/St7_Sfs6_4.png")
        PicSt7_Sfs6_5.Image = Image.FromFile("images/St7_Sfs6_5.png")
        PicSt7_Sfs6_6.Image = Image.FromFile("images/St7_Sfs6_6.png")
        PicSt7_Sfs6_7.Image = Image.FromFile("images/St7_Sfs6_7.png")
        PicSt7_Sfs6_8.Image = Image.FromFile("images/St7_Sfs6_8.png")

        ' Bkf frames exist for 2, 3 and 4. Index 0 has Val00 to Val03, 1 has Val00, 4 has Val00
        ' and Val02 with no Val01, and 6 and 8 have Val00.
        PicSt7_Sfs6_2_Bkf00.Image = Image.FromFile("images/St7_Sfs6_2_Bkf00.png")
        PicSt7_Sfs6_3_Bkf00.Image = Image.FromFile("images/St7_Sfs6_3_Bkf00.png")
        PicSt7_Sfs6_4_Bkf00.Image = Image.FromFile("images/St7_Sfs6_4_Bkf00.png")
        PicSt7_Sfs6_0_Val00.Image = Image.FromFile("images/St7_Sfs6_0_Val00.png")
        PicSt7_Sfs6_0_Val01.Image = Image.FromFile("images/St7_Sfs6_0_Val01.png")
        PicSt7_Sfs6_0_Val02.Image = Image.FromFile("images/St7_Sfs6_0_Val02.png")
        PicSt7_Sfs6_0_Val03.Image = Image.FromFile("images/St7_Sfs6_0_Val03.png")
        PicSt7_Sfs6_1_Val00.Image = Image.FromFile("images/St7_Sfs6_1_Val00.png")
        PicSt7_Sfs6_4_Val00.Image = Image.FromFile("images/St7_Sfs6_4_Val00.png")
        PicSt7_Sfs6_4_Val02.Image = Image.FromFile("images/St7_Sfs6_4_Val02.png")
        PicSt7_Sfs6_6_Val00.Image = Image.FromFile("images/St7_Sfs6_6_Val00.png")
        PicSt7_Sfs6_8_Val00.Image = Image.FromFile("images/St7_Sfs6_8_Val00.png")

        ' St7_Sfs7 has bases 5 to 11, seven loads. Indices 10 and 11 are written without zero
        ' padding, unlike the two-digit Val numbers.
        PicSt7_Sfs7_5.Image = Image.FromFile("images/St7_Sfs7_5.png")
        PicSt7_Sfs7_6.Image = Image.FromFile("images/St7_Sfs7_6.png")
        PicSt7_Sfs7_7.Image = Image.FromFile("images/St7_Sfs7_7.png")
        PicSt7_Sfs7_8.Image = Image.FromFile("images/St7_Sfs7_8.png")
        PicSt7_Sfs7_9.Image = Image.FromFile("images/St7_Sfs7_9.png")
        PicSt7_Sfs7_10.Image = Image.FromFile("images/St7_Sfs7_10.png")
        PicSt7_Sfs7_11.Image = Image.FromFile("images/St7_Sfs7_11.png")

        ' Index 3 has a Bkf frame. Index 0 has four Val frames, 4 has two, and 1, 5, 9 and 11 have
        ' one each.
        PicSt7_Sfs7_3_Bkf00.Image = Image.FromFile("images/St7_Sfs7_3_Bkf00.png")
        PicSt7_Sfs7_0_Val00.Image = Image.FromFile("images/St7_Sfs7_0_Val00.png")
        PicSt7_Sfs7_0_Val01.Image = Image.FromFile("images/St7_Sfs7_0_Val01.png")
        PicSt7_Sfs7_0_Val02.Image = Image.FromFile("images/St7_Sfs7_0_Val02.png")
        PicSt7_Sfs7_0_Val03.Image = Image.FromFile("images/St7_Sfs7_0_Val03.png")
        PicSt7_Sfs7_1_Val00.Image = Image.FromFile("images/St7_Sfs7_1_Val00.png")
        PicSt7_Sfs7_4_Val00.Image = Image.FromFile("images/St7_Sfs7_4_Val00.png")
        PicSt7_Sfs7_4_Val01.Image = Image.FromFile("images/St7_Sfs7_4_Val01.png")
        PicSt7_Sfs7_5_Val00.Image = Image.FromFile("images/St7_Sfs7_5_Val00.png")
        PicSt7_Sfs7_9_Val00.Image = Image.FromFile("images/St7_Sfs7_9_Val00.png")
        PicSt7_Sfs7_11_Val00.Image = Image.FromFile("images/St7_Sfs7_11_Val00.png")

        ' St7_Fbs0 has thirteen bases, 0 through 12, each a single load.
        PicSt7_Fbs0_0.Image = Image.FromFile("images/St7_Fbs0_0.png")
        PicSt7_Fbs0_1.Image = Image.FromFile("images/St7_Fbs0_1.png")
        PicSt7_Fbs0_2.Image = Image.FromFile("images/St7_Fbs0_2.png")
        PicSt7_Fbs0_3.Image = Image.FromFile("images/St7_Fbs0_3.png")
        PicSt7_Fbs0_4.Image = Image.FromFile("images/St7_Fbs0_4.png")
        PicSt7_Fbs0_5.Image = Image.FromFile("images/St7_Fbs0_5.png")
        PicSt7_Fbs0_6.Image = Image.FromFile("images/St7_Fbs0_6.png")
        PicSt7_Fbs0_7.Image = Image.FromFile("images/St7_Fbs0_7.png")
        PicSt7_Fbs0_8.Image = Image.FromFile("images/St7_Fbs0_8.png")
        PicSt7_Fbs0_9.Image = Image.FromFile("images/St7_Fbs0_9.png")
        PicSt7_Fbs0_10.Image = Image.FromFile("images/St7_Fbs0_10.png")
        PicSt7_Fbs0_11.Image = Image.FromFile("images/St7_Fbs0_11.png")
        PicSt7_Fbs0_12.Image = Image.FromFile("images/St7_Fbs0_12.png")

        ' Only six Fbs0 variants exist: a Bkf for 6, two Val for 10, and one Val each for 4, 7 and
        ' 12. They are listed with 10 before 4, which has no effect because the assignments do not
        ' depend on each other.
        PicSt7_Fbs0_6_Bkf00.Image = Image.FromFile("images/St7_Fbs0_6_Bkf00.png")
        PicSt7_Fbs0_10_Val00.Image = Image.FromFile("images/St7_Fbs0_10_Val00.png")
        PicSt7_Fbs0_10_Val01.Image = Image.FromFile("images/St7_Fbs0_10_Val01.png")
        PicSt7_Fbs0_4_Val00.Image = Image.FromFile("images/St7_Fbs0_4_Val00.png")
        PicSt7_Fbs0_7_Val00.Image = Image.FromFile("images/St7_Fbs0_7_Val00.png")
        PicSt7_Fbs0_12_Val00.Image = Image.FromFile("images/St7_Fbs0_12_Val00.png")


        ' Sixteen CdCg images, 00 to 15, sit between the Text_CdCg00 and Text_EndCd00 images.
        ' Their two-digit zero padding must match the file names exactly.
        PicText_CdCg00.Image = Image.FromFile("images/Text_CdCg00.png")
        PicCdCg00.Image = Image.FromFile("images/CdCg00.png")
        PicCdCg01.Image = Image.FromFile("images/CdCg01.png")
        PicCdCg02.Image = Image.FromFile("images/CdCg02.png")
        PicCdCg03.Image = Image.FromFile("images/CdCg03.png")
        PicCdCg04.Image = Image.FromFile("images/CdCg04.png")
        PicCdCg05.Image = Image.FromFile("images/CdCg05.png")
        PicCdCg06.Image = Image.FromFile("images/CdCg06.png")
        PicCdCg07.Image = Image.FromFile("images/CdCg07.png")
        PicCdCg08.Image = Image.FromFile("images/CdCg08.png")
        PicCdCg09.Image = Image.FromFile("images/CdCg09.png")
        PicCdCg10.Image = Image.FromFile("images/CdCg10.png")
        PicCdCg11.Image = Image.FromFile("images/CdCg11.png")
        PicCdCg12.Image = Image.FromFile("images/CdCg12.png")
        PicCdCg13.Image = Image.FromFile("images/CdCg13.png")
        PicCdCg14.Image = Image.FromFile("images/CdCg14.png")
        PicCdCg15.Image = Image.FromFile("images/CdCg15.png")
        PicText_EndCd00.Image = Image.FromFile("images/Text_EndCd00.png")

        ' Enabling Timer1 is the last step, so it is reached only if every load above succeeded. A
        ' thrown exception leaves the timer in whatever state it had before this handler ran.
        Timer1.Enabled = True

    End Sub


End Class
