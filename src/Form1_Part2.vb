Imports System.Drawing.Drawing2D
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initializers below run before the rest of this constructor, in the order they are
    ''' written, even though they appear after it in the file. So CanvasWork and every table already
    ''' exist when InitializeComponent runs.
    ''' </summary>
    Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        InitData1_1()

    End Sub
        ''' <summary>
        ''' Fields declared with Dim in a class are Private, but every part of the partial Form1 can
        ''' use them. Go by the values, not the names: B480 holds 720 and B270 holds 640.
        ''' </summary>
        Dim B1280 As Integer = 1280 '1280,1024
        ''' <summary>
        ''' Paired with B1280 to size CanvasWork, so the canvas ratio is 1280:720, which reduces to
        ''' 16:9 when both are divided by 80. The trailing comment lists 1024 as another height, but
        ''' only the value 720 is read when CanvasWork is built.
        ''' </summary>
        Dim B480 As Integer = 720 ' 720,1024
        ''' <summary>
        ''' Holds 640 and feeds no initializer in this class, so changing it leaves CanvasWork at
        ''' 1280 × 720. 640 is exactly half of B1280's 1280.
        ''' </summary>
        Dim B270 As Integer = 640 '640, 480 Default.

        ''' <summary>
        ''' Holds 320, a quarter of B1280's 1280 and half of B270's 640. Editing this initializer
        ''' also changes the starting value of ch_Back0_0_0_Dx, which reads it.
        ''' </summary>
        Dim WG As Integer = 320 '320.768,512.
        ''' <summary>
        ''' Starts at 0. While it is still 0, Integer division by HG with the \ operator throws
        ''' DivideByZeroException, and dividing with / gives an infinite or NaN Double instead.
        ''' </summary>
        Dim HG As Integer = 0
        ''' <summary>
        ''' WG1366 and HG768 describe a 1366 × 768 size, 86 wider and 48 taller than CanvasWork's
        ''' 1280 × 720. Their ratio, 1366 / 768 ≈ 1.7786, is slightly wider than the canvas's 16:9 ≈
        ''' 1.7778, so the two sizes are not exact multiples of each other.
        ''' </summary>
        Dim WG1366 As Integer = 1366
        Dim HG768 As Integer = 768
        ''' <summary>
        ''' Built once, at construction, from B1280 and B480, giving 1280 x 720. At the default 32
        ''' bits per pixel that is 1280 × 720 × 4 = 3,686,400 bytes. B1280 and B480 must stay
        ''' declared above this line, because initializers run in textual order; read before they
        ''' are set they are 0, and a width or height of 0 makes the Bitmap constructor throw
        ''' ArgumentException. A Bitmap holds a GDI+ resource, so replacing this one without Dispose
        ''' keeps the old one alive until finalization.
        ''' </summary>
        Dim CanvasWork As Bitmap = New Bitmap(B1280, B480)
        ''' <summary>
        ''' m_Back_No starts at 0 while m_Jiki_No starts at 1. These and the flags below are
        ''' Integer, not Boolean, so any value fits, and a test written as = 1 and one written as
        ''' &lt;&gt; 0 disagree for values such as 2 or -1.
        ''' </summary>
        Dim m_Back_No As Integer = 0
        Dim m_Jiki_No As Integer = 1
        ''' <summary>
        ''' Starts at 5. Nothing in the declaration bounds it, so a decrement past 0 gives a
        ''' negative count.
        ''' </summary>
        Dim m_Jiki_Suu As Integer = 5
        ''' <summary>
        ''' Starts at 1, as do m_Lock_On_No and m_Laser_On_No below, while m_Lock_On, m_Laser_On and
        ''' m_Lock_Panel_On start at 0.
        ''' </summary>
        Dim m_Jiki_Suu_Gage_On As Integer = 1
        Dim m_Lock_On As Integer = 0
        Dim m_Lock_On_No As Integer = 1
        ''' <summary>
        ''' m_Laser_On and m_Laser_On_No start at 0 and 1, the same pattern as the m_Lock_On pair
        ''' above.
        ''' </summary>
        Dim m_Laser_On As Integer = 0
        Dim m_Laser_On_No As Integer = 1
        Dim m_Lock_Panel_On As Integer = 0
        ''' <summary>
        ''' Starts below zero, at -1200. Code that uses it as an index or a divisor must allow for
        ''' negative values and for zero.
        ''' </summary>
        Dim m_GameTime As Integer = -1200
        ''' <summary>
        ''' Score fields are Integer. With Visual Basic's default overflow checking, adding past
        ''' 2,147,483,647 throws OverflowException instead of wrapping.
        ''' </summary>
        Dim m_Score As Integer = 0
        ''' <summary>
        ''' m_Score_p1 to m_Score_p4 are four separate fields rather than an array, so code that
        ''' handles all four must name each one, and a loop cannot index them. Each starts at 0 and
        ''' has the same Integer range as m_Score.
        ''' </summary>
        Dim m_Score_p1 As Integer = 0
        Dim m_Score_p2 As Integer = 0
        Dim m_Score_p3 As Integer = 0
        Dim m_Score_p4 As Integer = 0
        ''' <summary>
        ''' Starts at 1, unlike the score values themselves, which start at 0.
        ''' </summary>
        Dim m_Score_On As Integer = 1
        ''' <summary>
        ''' These four counters start at 0 and are Integer, so each is limited to 2,147,483,647 like
        ''' m_Score. m_Totalsuu is a field of its own and no initializer derives it from the other
        ''' three.
        ''' </summary>
        Dim m_Gekituisuu As Integer = 0
        Dim m_Itemusuu As Integer = 0
        Dim m_CoinItemusuu As Integer = 0
        Dim m_Totalsuu As Integer = 0
        ''' <summary>
        ''' Every new Form1 starts these at 0.
        ''' </summary>
        Dim m_HiScore_p1 As Integer = 0
        ''' <summary>
        ''' Like m_HiScore_p1, these live only in this Form1 instance, so a value written here is
        ''' gone with the instance unless other code copies it out.
        ''' </summary>
        Dim m_HiScore_p2 As Integer = 0
        Dim m_HiScore_p3 As Integer = 0
        Dim m_HiScore_p4 As Integer = 0
        ''' <summary>
        ''' Starts at -1, below every lower bound in this class, since each array here starts at
        ''' index 0. Reading any array with igs1_1 before it is raised to 0 or more throws
        ''' IndexOutOfRangeException.
        ''' </summary>
        Dim igs1_1 As Integer = -1
        ''' <summary>
        ''' At construction igs1_1 is one below igs_max1_1: -1 against 0. iwfs1_1 also starts at 0.
        ''' </summary>
        Dim igs_max1_1 As Integer = 0
        Dim iwfs1_1 As Integer = 0
        ''' <summary>
        ''' Starts at 1, while the three Click_ fields below start at 0.
        ''' </summary>
        Dim D2_1D As Integer = 1
        Dim Click_Boss_Game_On_No As Integer = 0
        Dim Click_Jiki_No As Integer = 0
        Dim Click_Shot_No As Integer = 0
        ''' <summary>
        ''' Tenmetu starts at 1, while m_Jiki_Tenmetu and m_Jiki1_1_Tenmetu1_1 start at 0; the three
        ''' are independent fields with different starting states.
        ''' </summary>
        Dim Tenmetu As Integer = 1
        ''' <summary>
        ''' m_Muteki_Mode starts at 0 while m_SpeedUp_On and m_BackFire_On start at 1.
        ''' </summary>
        Dim m_Muteki_Mode As Integer = 0
        Dim m_SpeedUp_On As Integer = 1
        Dim m_BackFire_On As Integer = 1
        ''' <summary>
        ''' Er5550 and Er6550 are instance fields, not Const, so any code in Form1 can reassign
        ''' them. At construction they are -5550 and 6550: not negatives of each other, they sum to
        ''' 1,000 and lie 12,100 apart.
        ''' </summary>
        Dim Er5550 As Integer = -5550
        Dim Er6550 As Integer = 6550
        ''' <summary>
        ''' On_Cnt, On_Px and On_Py all start at 0.
        ''' </summary>
        Dim On_Cnt As Integer = 0
        Dim On_Px As Integer = 0
        Dim On_Py As Integer = 0
        ''' <summary>
        ''' m_Di_Blend_On starts at 0 and is a separate field from m_Blend_Level, which starts at 2.
        ''' </summary>
        Dim m_Di_Blend_On As Integer = 0
        ''' <summary>
        ''' m_Gage_On and m_Gage_Y start at 0, while m_Jiki_Suu_Gage_On starts at 1; the three are
        ''' independent fields.
        ''' </summary>
        Dim m_Gage_On As Integer = 0
        Dim m_Gage_Y As Integer = 0
        Dim m_Mouse_On As Integer = 1
        ''' <summary>
        ''' Starts at 5. The declaration sets no range, so code that uses it to pick a case or an
        ''' index has to handle any Integer.
        ''' </summary>
        Dim m_Game_Level As Integer = 5
        ''' <summary>
        ''' m_AutoPlay_On, m_RePlay_Memo_On and m_RePlay_On all start at 0.
        ''' </summary>
        Dim m_AutoPlay_On As Integer = 0
        Dim m_RePlay_Memo_On As Integer = 0
        Dim m_RePlay_On As Integer = 0
        ''' <summary>
        ''' From here to m_Kabegami00_On, each _On field starts at 1, as does m_Jiki_BladeCircle,
        ''' while m_Jiki_Tenmetu starts at 0. The four _Level fields start at 2, 0, 4 and 0 in the
        ''' order written.
        ''' </summary>
        Dim m_Teki_Bakuen_On As Integer = 1
        Dim m_Blend_Level As Integer = 2
        Dim m_Back_Speed_Level As Integer = 0
        Dim m_Back_Object_Level As Integer = 4
        Dim m_Jiki_Speed_Level As Integer = 0
        Dim m_Itemu_On As Integer = 1
        Dim m_Jiki_BladeCircle As Integer = 1
        Dim m_Kz_Stfr_On As Integer = 1
        Dim m_CdCg_Lf_On As Integer = 1
        Dim m_Jiki_Tenmetu As Integer = 0
        Dim m_Back_On As Integer = 1
        Dim m_Kabegami00_On As Integer = 1
        ''' <summary>
        ''' m_Boss_Game_On and Click_Boss_Game_On_No are separate fields, both starting at 0.
        ''' </summary>
        Dim m_Boss_Game_On As Integer = 0
        Dim m_Screen_No As Integer = 0
        ''' <summary>
        ''' S_WG starts at 0 and is not copied from WG, unlike ch_Back0_0_0_Dx, which starts at WG's
        ''' 320.
        ''' </summary>
        Dim S_WG As Integer = 0
        Dim m_Jiki1_1_Tenmetu1_1 As Integer = 0
        Dim m_Version_No As Integer = 0
        ''' <summary>
        ''' One Random for the whole form. New Random seeds from the system tick count, so instances
        ''' created close together can give the same sequence; drawing everything from this one
        ''' avoids that. Random is not thread-safe, and calls from several threads at once can
        ''' corrupt its state. Inside this class the name Rnd means this field and hides the Visual
        ''' Basic Rnd function.
        ''' </summary>
        Dim Rnd As Random = New Random
        ''' <summary>
        ''' Starts at -2550 while ch_Back0_0_0_Py starts at 3550, 6,100 apart. Both are Integer,
        ''' unlike the Double Px and Py arrays of ch_Jiki1_1_Shot1_1.
        ''' </summary>
        Dim ch_Back0_0_0_Px As Integer = -2550
        Dim ch_Back0_0_0_Py As Integer = 3550
        ''' <summary>
        ''' Copies WG and HG once at construction, so 320 and 0. Integer is a value type, so later
        ''' changes to WG or HG do not reach these two fields. WG and HG must stay declared above
        ''' for the copy to see their values.
        ''' </summary>
        Dim ch_Back0_0_0_Dx As Integer = WG
        Dim ch_Back0_0_0_Dy As Integer = HG
        ''' <summary>
        ''' Both Rt fields start at 0 and are Integer, so a fractional value assigned to either
        ''' loses its fraction.
        ''' </summary>
        Dim ch_Back1_0_0_Obj00_Rt1_1 As Integer = 0
        Dim ch_Back1_0_0_Obj00_Rt1_2 As Integer = 0
        ''' <summary>
        ''' Each of these arrays has upper bound 299, giving 300 slots with indices 0 to 299, since
        ''' a Visual Basic Dim gives the last index, not the count. They share one index range, so a
        ''' loop over them runs For i = 0 To 299, and resizing one without the others breaks that
        ''' loop.
        ''' </summary>
        Dim ch_Jiki1_1_Shot1_1_Px(299) As Double
        ''' <summary>
        ''' Px and Py are Double while Dx and Dy are Integer. A sum of the two is a Double, and
        ''' storing it into an Integer rounds it, with .5 going to the even neighbour.
        ''' </summary>
        Dim ch_Jiki1_1_Shot1_1_Py(299) As Double
        ''' <summary>
        ''' Dx and Dy are Integer like the slot counters, while Px, Py, Dr and Dr2 are Double. Each
        ''' of the four Double shot arrays takes 300 × 8 = 2,400 bytes and each Integer one 300 × 4
        ''' = 1,200.
        ''' </summary>
        Dim ch_Jiki1_1_Shot1_1_Dx(299) As Integer
        Dim ch_Jiki1_1_Shot1_1_Dy(299) As Integer
        ''' <summary>
        ''' Drt and Dr form one Integer and Double pair, Drt2 and Dr2 a second. They are separate
        ''' arrays, so updating one pair leaves the other as it was.
        ''' </summary>
        Dim ch_Jiki1_1_Shot1_1_Drt(299) As Integer
        Dim ch_Jiki1_1_Shot1_1_Dr(299) As Double
        Dim ch_Jiki1_1_Shot1_1_Drt2(299) As Integer
        Dim ch_Jiki1_1_Shot1_1_Dr2(299) As Double
        ''' <summary>
        ''' New Integer arrays are zero-filled, so all 300 slots start at 0 here and in every array
        ''' below.
        ''' </summary>
        Dim ch_Jiki1_1_Shot1_1_Active(299) As Integer
        Dim ch_Jiki1_1_Shot1_1_Acnt(299) As Integer
        Dim ch_Jiki1_1_Shot1_1_Stf(299) As Integer
        ''' <summary>
        ''' The first index is 0 to 299 and the second 0 to 64: 300 × 65 = 19,500 entries.
        ''' </summary>
        Dim ch_Jiki1_1_Shot1_1_Stb(299, 64) As Integer
        ''' <summary>
        ''' ch_Jiki1_1_Shot1_1_No and ch_Jiki1_2_Shot1_1_No start at 1, not 0. As an index into the
        ''' 300-slot shot arrays the valid values are 0 to 299; 300 already throws
        ''' IndexOutOfRangeException.
        ''' </summary>
        Dim ch_Jiki1_1_Shot1_1_No As Integer = 1
        Dim ch_Jiki1_2_Shot1_1_No As Integer = 1
        ''' <summary>
        ''' Index order here is (0 to 64, 0 to 299, 0 to 7), the transpose of
        ''' ch_Jiki1_1_Shot1_1_Stb's (0 to 299, 0 to 64). Each array holds 65 × 300 × 8 = 156,000
        ''' Integers, or 624,000 bytes. The six arrays total 3,744,000 bytes, all allocated when the
        ''' form is built.
        ''' </summary>
        Dim ch_Jiki1_1_Stb1_1_Shot1_1_Px(64, 299, 7) As Integer
        ''' <summary>
        ''' Py, Dx, Dy, Active and Sxyct share Px's shape, so one triple (i, j, k) addresses
        ''' matching entries in all six. The first index only reaches 64, so swapping the first two
        ''' indices by mistake fails for any j above 64.
        ''' </summary>
        Dim ch_Jiki1_1_Stb1_1_Shot1_1_Py(64, 299, 7) As Integer
        Dim ch_Jiki1_1_Stb1_1_Shot1_1_Dx(64, 299, 7) As Integer
        Dim ch_Jiki1_1_Stb1_1_Shot1_1_Dy(64, 299, 7) As Integer
        ''' <summary>
        ''' This Active table is separate from ch_Jiki1_1_Shot1_1_Active; both hold Integers, but
        ''' this one takes three indices and that one takes one.
        ''' </summary>
        Dim ch_Jiki1_1_Stb1_1_Shot1_1_Active(64, 299, 7) As Integer
        Dim ch_Jiki1_1_Stb1_1_Shot1_1_Sxyct(64, 299, 7) As Integer
        ''' <summary>
        ''' One-dimensional, bound 64, 65 slots. x, y, dx, dy and the counters are Integer and dr is
        ''' the only Double. The ch_Teki1_1_Bakuhatuen1_1_0 tables below use the same names with a
        ''' second dimension added.
        ''' </summary>
        Dim ch_Jiki1_1_Bakuhatuen1_1_0_x(64) As Integer
        Dim ch_Jiki1_1_Bakuhatuen1_1_0_y(64) As Integer
        Dim ch_Jiki1_1_Bakuhatuen1_1_0_dx(64) As Integer
        Dim ch_Jiki1_1_Bakuhatuen1_1_0_dy(64) As Integer
        Dim ch_Jiki1_1_Bakuhatuen1_1_0_dr(64) As Double
        Dim ch_Jiki1_1_Bakuhatuen1_1_0_drt(64) As Integer
        Dim ch_Jiki1_1_Bakuhatuen1_1_0_acnt(64) As Integer
        ''' <summary>
        ''' bonbon and bonbon_cnt are two separate arrays; a value stored in one is not reflected in
        ''' the other.
        ''' </summary>
        Dim ch_Jiki1_1_Bakuhatuen1_1_0_bonbon(64) As Integer
        Dim ch_Jiki1_1_Bakuhatuen1_1_0_bonbon_cnt(64) As Integer
        Dim ch_Jiki1_1_Bakuhatuen1_1_0_active(64) As Integer
        ''' <summary>
        ''' The ch_Teki1_1_ single arrays have bound 64, so 65 slots. The two-dimensional tables
        ''' below use the same first bound, so any index from 0 to 64 is valid in both.
        ''' </summary>
        Dim ch_Teki1_1_Px(64) As Integer
        ''' <summary>
        ''' Counting Px, the arrays from Px down to Acn1_1 are 37 Integer arrays of 65 slots each:
        ''' 37 × 260 = 9,620 bytes.
        ''' </summary>
        Dim ch_Teki1_1_Py(64) As Integer
        Dim ch_Teki1_1_Dx(64) As Integer
        Dim ch_Teki1_1_Dy(64) As Integer
        Dim ch_Teki1_1_BonBon(64) As Integer
        Dim ch_Teki1_1_BonBon_Cnt(64) As Integer
        Dim ch_Teki1_1_Active(64) As Integer
        ''' <summary>
        ''' The Mrt and Mr, Drt and Dr, and Rt and Rot arrays here are all Integer, including Dr1_1,
        ''' unlike ch_Jiki1_1_Shot1_1_Dr, which is Double. Converting a Double into one of them
        ''' rounds half to even, so 0.5 becomes 0 and 1.5 becomes 2.
        ''' </summary>
        Dim ch_Teki1_1_Mrt1_1(64) As Integer
        Dim ch_Teki1_1_Mr1_1(64) As Integer
        Dim ch_Teki1_1_Mrt1_2(64) As Integer
        Dim ch_Teki1_1_Mr1_2(64) As Integer
        Dim ch_Teki1_1_Mrt1_3(64) As Integer
        Dim ch_Teki1_1_Mr1_3(64) As Integer
        Dim ch_Teki1_1_Drt1_1(64) As Integer
        Dim ch_Teki1_1_Dr1_1(64) As Integer
        Dim ch_Teki1_1_Rt1_1(64) As Integer
        Dim ch_Teki1_1_Rot1_1(64) As Integer
        Dim ch_Teki1_1_Rt1_2(64) As Integer
        Dim ch_Teki1_1_Rot1_2(64) As Integer
        Dim ch_Teki1_1_Rt1_3(64) As Integer
        Dim ch_Teki1_1_Rot1_3(64) As Integer
        ''' <summary>
        ''' Rt1_4 to Rt1_10 have no Rot partner, unlike Rt1_1 to Rt1_3, which are each followed by a
        ''' Rot array.
        ''' </summary>
        Dim ch_Teki1_1_Rt1_4(64) As Integer
        Dim ch_Teki1_1_Rt1_5(64) As Integer
        Dim ch_Teki1_1_Rt1_6(64) As Integer
        Dim ch_Teki1_1_Rt1_7(64) As Integer
        Dim ch_Teki1_1_Rt1_8(64) As Integer
        Dim ch_Teki1_1_Rt1_9(64) As Integer
        Dim ch_Teki1_1_Rt1_10(64) As Integer
        ''' <summary>
        ''' Sxyt1_1 stands alone, while Sx and Sy each come as a _1 and a _2 array; all five are
        ''' Integer with 65 slots.
        ''' </summary>
        Dim ch_Teki1_1_Sxyt1_1(64) As Integer
        Dim ch_Teki1_1_Sx1_1(64) As Integer
        Dim ch_Teki1_1_Sx1_2(64) As Integer
        Dim ch_Teki1_1_Sy1_1(64) As Integer
        Dim ch_Teki1_1_Sy1_2(64) As Integer
        ''' <summary>
        ''' BkfCt1_1 and BkfCnt1_1 are distinct arrays despite their similar names, as are Acnt1_1
        ''' and Acn1_1.
        ''' </summary>
        Dim ch_Teki1_1_BkfCt1_1(64) As Integer
        Dim ch_Teki1_1_BkfCnt1_1(64) As Integer
        Dim ch_Teki1_1_Acnt1_1(64) As Integer
        Dim ch_Teki1_1_Acn1_1(64) As Integer
        ''' <summary>
        ''' 65 × 65 = 4,225 entries per array. The matching _cnt array holds one value for each
        ''' first index from 0 to 64.
        ''' </summary>
        Dim ch_Teki1_1_Bakuhatuen1_1_0_x(64, 64) As Integer
        ''' <summary>
        ''' Each table of this shape has one Double array, dr, of 33,800 bytes and nine Integer
        ''' arrays of 16,900 bytes: 185,900 bytes, plus 260 for _cnt. In a nested loop the first
        ''' index is the one shared with _cnt, and the second also runs from 0 to 64.
        ''' </summary>
        Dim ch_Teki1_1_Bakuhatuen1_1_0_y(64, 64) As Integer
        Dim ch_Teki1_1_Bakuhatuen1_1_0_dx(64, 64) As Integer
        Dim ch_Teki1_1_Bakuhatuen1_1_0_dy(64, 64) As Integer
        Dim ch_Teki1_1_Bakuhatuen1_1_0_dr(64, 64) As Double
        Dim ch_Teki1_1_Bakuhatuen1_1_0_drt(64, 64) As Integer
        Dim ch_Teki1_1_Bakuhatuen1_1_0_acnt(64, 64) As Integer
        Dim ch_Teki1_1_Bakuhatuen1_1_0_bonbon(64, 64) As Integer
        Dim ch_Teki1_1_Bakuhatuen1_1_0_bonbon_cnt(64, 64) As Integer
        Dim ch_Teki1_1_Bakuhatuen1_1_0_active(64, 64) As Integer
        Dim ch_Teki1_1_Bakuhatuen1_1_0_cnt(64) As Integer
        ''' <summary>
        ''' This set is one-dimensional with bound 128, so 129 slots, while its _cnt array has bound
        ''' 64. An index of 0 to 64 into _cnt does not select a row here.
        ''' </summary>
        Dim ch_Teki1_1_54_Bakuhatuen1_1_0_x(128) As Integer
        ''' <summary>
        ''' The 129 slots run from 0 to 128, so a loop bounded by 64 as in the other tables reaches
        ''' only the first 65. dr is Double and the other nine arrays are Integer.
        ''' </summary>
        Dim ch_Teki1_1_54_Bakuhatuen1_1_0_y(128) As Integer
        Dim ch_Teki1_1_54_Bakuhatuen1_1_0_dx(128) As Integer
        Dim ch_Teki1_1_54_Bakuhatuen1_1_0_dy(128) As Integer
        Dim ch_Teki1_1_54_Bakuhatuen1_1_0_dr(128) As Double
        Dim ch_Teki1_1_54_Bakuhatuen1_1_0_drt(128) As Integer
        Dim ch_Teki1_1_54_Bakuhatuen1_1_0_acnt(128) As Integer
        Dim ch_Teki1_1_54_Bakuhatuen1_1_0_bonbon(128) As Integer
        Dim ch_Teki1_1_54_Bakuhatuen1_1_0_bonbon_cnt(128) As Integer
        Dim ch_Teki1_1_54_Bakuhatuen1_1_0_active(128) As Integer
        ''' <summary>
        ''' A single index from 65 to 128 is valid in the arrays above but throws
        ''' IndexOutOfRangeException here.
        ''' </summary>
        Dim ch_Teki1_1_54_Bakuhatuen1_1_0_cnt(64) As Integer
        ''' <summary>
        ''' Here x and y are Integer, unlike the C_ groups, where they are Double. Copying a Double
        ''' position into these rounds half to even, so 2.5 becomes 2 and 3.5 becomes 4.
        ''' </summary>
        Dim ch_Teki1_1_V_Val1_1_0_x(64, 71) As Integer
        ''' <summary>
        ''' Bound 71 gives 72 slots, so 65 × 72 = 4,680 entries per array: 37,440 bytes for dr and
        ''' 18,720 for each of the nine Integer arrays, 205,920 bytes in all.
        ''' </summary>
        Dim ch_Teki1_1_V_Val1_1_0_y(64, 71) As Integer
        Dim ch_Teki1_1_V_Val1_1_0_dx(64, 71) As Integer
        Dim ch_Teki1_1_V_Val1_1_0_dy(64, 71) As Integer
        Dim ch_Teki1_1_V_Val1_1_0_dr(64, 71) As Double
        Dim ch_Teki1_1_V_Val1_1_0_drt(64, 71) As Integer
        Dim ch_Teki1_1_V_Val1_1_0_acnt(64, 71) As Integer
        Dim ch_Teki1_1_V_Val1_1_0_bonbon(64, 71) As Integer
        Dim ch_Teki1_1_V_Val1_1_0_bonbon_cnt(64, 71) As Integer
        Dim ch_Teki1_1_V_Val1_1_0_active(64, 71) As Integer
        Dim ch_Teki1_1_V_Val1_1_0_cnt(64) As Integer
        ''' <summary>
        ''' The second bound is 9, so 10 entries for each first index, 650 per array.
        ''' </summary>
        Dim ch_Teki1_1_V4_1_Val0_0_0_x(64, 9) As Integer
        ''' <summary>
        ''' Per table, dr takes 5,200 bytes and each of the nine Integer arrays 2,600, making 28,600
        ''' bytes in all.
        ''' </summary>
        Dim ch_Teki1_1_V4_1_Val0_0_0_y(64, 9) As Integer
        Dim ch_Teki1_1_V4_1_Val0_0_0_dx(64, 9) As Integer
        Dim ch_Teki1_1_V4_1_Val0_0_0_dy(64, 9) As Integer
        Dim ch_Teki1_1_V4_1_Val0_0_0_dr(64, 9) As Double
        Dim ch_Teki1_1_V4_1_Val0_0_0_drt(64, 9) As Integer
        Dim ch_Teki1_1_V4_1_Val0_0_0_acnt(64, 9) As Integer
        Dim ch_Teki1_1_V4_1_Val0_0_0_bonbon(64, 9) As Integer
        Dim ch_Teki1_1_V4_1_Val0_0_0_bonbon_cnt(64, 9) As Integer
        Dim ch_Teki1_1_V4_1_Val0_0_0_active(64, 9) As Integer
        Dim ch_Teki1_1_V4_1_Val0_0_0_cnt(64) As Integer
        ''' <summary>
        ''' The C_, Arm_, YW_, BW_, Hou_ and Setuno_ groups share one layout. x, y and dr are Double
        ''' and the rest are Integer, with an extra stf array that the V_Val, V4_1 and V36 groups
        ''' lack. In these groups the second bound is 20 × N − 1, where N is the digit after V: V1
        ''' gives 19 (20 slots) and V7 gives 139 (140 slots). For example, this x array holds 65 ×
        ''' 20 = 1,300 Doubles, or 10,400 bytes.
        ''' </summary>
        Dim ch_Teki1_1_C_V1_Val0_0_0_x(64, 19) As Double
        ''' <summary>
        ''' A table of this shape has three Double arrays of 10,400 bytes, eight Integer arrays of
        ''' 5,200 bytes and a 260-byte _cnt, 73,060 bytes. Each Hou_ table below has the same shape
        ''' and size.
        ''' </summary>
        Dim ch_Teki1_1_C_V1_Val0_0_0_y(64, 19) As Double
        Dim ch_Teki1_1_C_V1_Val0_0_0_dx(64, 19) As Integer
        Dim ch_Teki1_1_C_V1_Val0_0_0_dy(64, 19) As Integer
        Dim ch_Teki1_1_C_V1_Val0_0_0_dr(64, 19) As Double
        Dim ch_Teki1_1_C_V1_Val0_0_0_drt(64, 19) As Integer
        Dim ch_Teki1_1_C_V1_Val0_0_0_acnt(64, 19) As Integer
        Dim ch_Teki1_1_C_V1_Val0_0_0_stf(64, 19) As Integer
        Dim ch_Teki1_1_C_V1_Val0_0_0_bonbon(64, 19) As Integer
        Dim ch_Teki1_1_C_V1_Val0_0_0_bonbon_cnt(64, 19) As Integer
        Dim ch_Teki1_1_C_V1_Val0_0_0_active(64, 19) As Integer
        ''' <summary>
        ''' One entry per first index, 0 to 64; the second index, 0 to 19, has no counterpart here.
        ''' </summary>
        Dim ch_Teki1_1_C_V1_Val0_0_0_cnt(64) As Integer
        ''' <summary>
        ''' Val0, Val1 and Val2 are three separate tables with identical shape (64, 39), each with
        ''' its own _cnt. Code that handles all three must index each one separately.
        ''' </summary>
        Dim ch_Teki1_1_C_V2_Val0_0_0_x(64, 39) As Double
        ''' <summary>
        ''' V2 gives bound 39, 40 slots: 2,600 entries per array and 145,600 bytes per table, plus
        ''' 260 for _cnt.
        ''' </summary>
        Dim ch_Teki1_1_C_V2_Val0_0_0_y(64, 39) As Double
        Dim ch_Teki1_1_C_V2_Val0_0_0_dx(64, 39) As Integer
        Dim ch_Teki1_1_C_V2_Val0_0_0_dy(64, 39) As Integer
        Dim ch_Teki1_1_C_V2_Val0_0_0_dr(64, 39) As Double
        Dim ch_Teki1_1_C_V2_Val0_0_0_drt(64, 39) As Integer
        Dim ch_Teki1_1_C_V2_Val0_0_0_acnt(64, 39) As Integer
        Dim ch_Teki1_1_C_V2_Val0_0_0_stf(64, 39) As Integer
        Dim ch_Teki1_1_C_V2_Val0_0_0_bonbon(64, 39) As Integer
        Dim ch_Teki1_1_C_V2_Val0_0_0_bonbon_cnt(64, 39) As Integer
        Dim ch_Teki1_1_C_V2_Val0_0_0_active(64, 39) As Integer
        Dim ch_Teki1_1_C_V2_Val0_0_0_cnt(64) As Integer
        ''' <summary>
        ''' Val1 repeats Val0's eleven arrays and _cnt under its own names; writing to Val1 leaves
        ''' Val0 and Val2 unchanged.
        ''' </summary>
        Dim ch_Teki1_1_C_V2_Val1_0_0_x(64, 39) As Double
        Dim ch_Teki1_1_C_V2_Val1_0_0_y(64, 39) As Double
        Dim ch_Teki1_1_C_V2_Val1_0_0_dx(64, 39) As Integer
        Dim ch_Teki1_1_C_V2_Val1_0_0_dy(64, 39) As Integer
        Dim ch_Teki1_1_C_V2_Val1_0_0_dr(64, 39) As Double
        Dim ch_Teki1_1_C_V2_Val1_0_0_drt(64, 39) As Integer
        Dim ch_Teki1_1_C_V2_Val1_0_0_acnt(64, 39) As Integer
        Dim ch_Teki1_1_C_V2_Val1_0_0_stf(64, 39) As Integer
        Dim ch_Teki1_1_C_V2_Val1_0_0_bonbon(64, 39) As Integer
        Dim ch_Teki1_1_C_V2_Val1_0_0_bonbon_cnt(64, 39) As Integer
        Dim ch_Teki1_1_C_V2_Val1_0_0_active(64, 39) As Integer
        Dim ch_Teki1_1_C_V2_Val1_0_0_cnt(64) As Integer
        ''' <summary>
        ''' Val2 completes the set, so the three C_V2 tables take 3 × 145,860 = 437,580 bytes.
        ''' </summary>
        Dim ch_Teki1_1_C_V2_Val2_0_0_x(64, 39) As Double
        Dim ch_Teki1_1_C_V2_Val2_0_0_y(64, 39) As Double
        Dim ch_Teki1_1_C_V2_Val2_0_0_dx(64, 39) As Integer
        Dim ch_Teki1_1_C_V2_Val2_0_0_dy(64, 39) As Integer
        Dim ch_Teki1_1_C_V2_Val2_0_0_dr(64, 39) As Double
        Dim ch_Teki1_1_C_V2_Val2_0_0_drt(64, 39) As Integer
        Dim ch_Teki1_1_C_V2_Val2_0_0_acnt(64, 39) As Integer
        Dim ch_Teki1_1_C_V2_Val2_0_0_stf(64, 39) As Integer
        Dim ch_Teki1_1_C_V2_Val2_0_0_bonbon(64, 39) As Integer
        Dim ch_Teki1_1_C_V2_Val2_0_0_bonbon_cnt(64, 39) As Integer
        Dim ch_Teki1_1_C_V2_Val2_0_0_active(64, 39) As Integer
        Dim ch_Teki1_1_C_V2_Val2_0_0_cnt(64) As Integer
        ''' <summary>
        ''' V3 gives bound 59, 60 slots. C_V3, C_L_V3 and C_R_V3 are three tables of this shape,
        ''' each with 93,600 bytes of Doubles and 124,800 of Integers, 218,400 plus 260 for _cnt.
        ''' </summary>
        Dim ch_Teki1_1_C_V3_Val0_0_0_x(64, 59) As Double
        Dim ch_Teki1_1_C_V3_Val0_0_0_y(64, 59) As Double
        Dim ch_Teki1_1_C_V3_Val0_0_0_dx(64, 59) As Integer
        Dim ch_Teki1_1_C_V3_Val0_0_0_dy(64, 59) As Integer
        Dim ch_Teki1_1_C_V3_Val0_0_0_dr(64, 59) As Double
        Dim ch_Teki1_1_C_V3_Val0_0_0_drt(64, 59) As Integer
        Dim ch_Teki1_1_C_V3_Val0_0_0_acnt(64, 59) As Integer
        Dim ch_Teki1_1_C_V3_Val0_0_0_stf(64, 59) As Integer
        Dim ch_Teki1_1_C_V3_Val0_0_0_bonbon(64, 59) As Integer
        Dim ch_Teki1_1_C_V3_Val0_0_0_bonbon_cnt(64, 59) As Integer
        Dim ch_Teki1_1_C_V3_Val0_0_0_active(64, 59) As Integer
        Dim ch_Teki1_1_C_V3_Val0_0_0_cnt(64) As Integer
        ''' <summary>
        ''' C_L_V3 is separate from C_V3 and C_R_V3; the same index pair selects unrelated entries
        ''' in each.
        ''' </summary>
        Dim ch_Teki1_1_C_L_V3_Val0_0_0_x(64, 59) As Double
        Dim ch_Teki1_1_C_L_V3_Val0_0_0_y(64, 59) As Double
        Dim ch_Teki1_1_C_L_V3_Val0_0_0_dx(64, 59) As Integer
        Dim ch_Teki1_1_C_L_V3_Val0_0_0_dy(64, 59) As Integer
        Dim ch_Teki1_1_C_L_V3_Val0_0_0_dr(64, 59) As Double
        Dim ch_Teki1_1_C_L_V3_Val0_0_0_drt(64, 59) As Integer
        Dim ch_Teki1_1_C_L_V3_Val0_0_0_acnt(64, 59) As Integer
        Dim ch_Teki1_1_C_L_V3_Val0_0_0_stf(64, 59) As Integer
        Dim ch_Teki1_1_C_L_V3_Val0_0_0_bonbon(64, 59) As Integer
        Dim ch_Teki1_1_C_L_V3_Val0_0_0_bonbon_cnt(64, 59) As Integer
        Dim ch_Teki1_1_C_L_V3_Val0_0_0_active(64, 59) As Integer
        Dim ch_Teki1_1_C_L_V3_Val0_0_0_cnt(64) As Integer
        Dim ch_Teki1_1_C_R_V3_Val0_0_0_x(64, 59) As Double
        Dim ch_Teki1_1_C_R_V3_Val0_0_0_y(64, 59) As Double
        Dim ch_Teki1_1_C_R_V3_Val0_0_0_dx(64, 59) As Integer
        Dim ch_Teki1_1_C_R_V3_Val0_0_0_dy(64, 59) As Integer
        Dim ch_Teki1_1_C_R_V3_Val0_0_0_dr(64, 59) As Double
        Dim ch_Teki1_1_C_R_V3_Val0_0_0_drt(64, 59) As Integer
        Dim ch_Teki1_1_C_R_V3_Val0_0_0_acnt(64, 59) As Integer
        Dim ch_Teki1_1_C_R_V3_Val0_0_0_stf(64, 59) As Integer
        Dim ch_Teki1_1_C_R_V3_Val0_0_0_bonbon(64, 59) As Integer
        Dim ch_Teki1_1_C_R_V3_Val0_0_0_bonbon_cnt(64, 59) As Integer
        Dim ch_Teki1_1_C_R_V3_Val0_0_0_active(64, 59) As Integer
        Dim ch_Teki1_1_C_R_V3_Val0_0_0_cnt(64) As Integer
        ''' <summary>
        ''' V4 gives bound 79, 80 slots. Only L and R tables exist at this size and there is no C_V4
        ''' table, so code that treats C, L and R alike for V3 or V5 has no centre table to use for
        ''' V4.
        ''' </summary>
        Dim ch_Teki1_1_C_L_V4_Val0_0_0_x(64, 79) As Double
        Dim ch_Teki1_1_C_L_V4_Val0_0_0_y(64, 79) As Double
        Dim ch_Teki1_1_C_L_V4_Val0_0_0_dx(64, 79) As Integer
        Dim ch_Teki1_1_C_L_V4_Val0_0_0_dy(64, 79) As Integer
        Dim ch_Teki1_1_C_L_V4_Val0_0_0_dr(64, 79) As Double
        Dim ch_Teki1_1_C_L_V4_Val0_0_0_drt(64, 79) As Integer
        Dim ch_Teki1_1_C_L_V4_Val0_0_0_acnt(64, 79) As Integer
        Dim ch_Teki1_1_C_L_V4_Val0_0_0_stf(64, 79) As Integer
        Dim ch_Teki1_1_C_L_V4_Val0_0_0_bonbon(64, 79) As Integer
        Dim ch_Teki1_1_C_L_V4_Val0_0_0_bonbon_cnt(64, 79) As Integer
        Dim ch_Teki1_1_C_L_V4_Val0_0_0_active(64, 79) As Integer
        Dim ch_Teki1_1_C_L_V4_Val0_0_0_cnt(64) As Integer
        ''' <summary>
        ''' Same shape as C_L_V4: 5,200 entries per array and 291,460 bytes for the table with its
        ''' _cnt.
        ''' </summary>
        Dim ch_Teki1_1_C_R_V4_Val0_0_0_x(64, 79) As Double
        Dim ch_Teki1_1_C_R_V4_Val0_0_0_y(64, 79) As Double
        Dim ch_Teki1_1_C_R_V4_Val0_0_0_dx(64, 79) As Integer
        Dim ch_Teki1_1_C_R_V4_Val0_0_0_dy(64, 79) As Integer
        Dim ch_Teki1_1_C_R_V4_Val0_0_0_dr(64, 79) As Double
        Dim ch_Teki1_1_C_R_V4_Val0_0_0_drt(64, 79) As Integer
        Dim ch_Teki1_1_C_R_V4_Val0_0_0_acnt(64, 79) As Integer
        Dim ch_Teki1_1_C_R_V4_Val0_0_0_stf(64, 79) As Integer
        Dim ch_Teki1_1_C_R_V4_Val0_0_0_bonbon(64, 79) As Integer
        Dim ch_Teki1_1_C_R_V4_Val0_0_0_bonbon_cnt(64, 79) As Integer
        Dim ch_Teki1_1_C_R_V4_Val0_0_0_active(64, 79) As Integer
        Dim ch_Teki1_1_C_R_V4_Val0_0_0_cnt(64) As Integer
        ''' <summary>
        ''' V5 gives bound 99, 100 slots: 6,500 entries per array, 52,000 bytes for each Double
        ''' array and 26,000 for each Integer one, 364,260 bytes per table with _cnt.
        ''' </summary>
        Dim ch_Teki1_1_C_V5_Val0_0_0_x(64, 99) As Double
        Dim ch_Teki1_1_C_V5_Val0_0_0_y(64, 99) As Double
        Dim ch_Teki1_1_C_V5_Val0_0_0_dx(64, 99) As Integer
        Dim ch_Teki1_1_C_V5_Val0_0_0_dy(64, 99) As Integer
        Dim ch_Teki1_1_C_V5_Val0_0_0_dr(64, 99) As Double
        Dim ch_Teki1_1_C_V5_Val0_0_0_drt(64, 99) As Integer
        Dim ch_Teki1_1_C_V5_Val0_0_0_acnt(64, 99) As Integer
        Dim ch_Teki1_1_C_V5_Val0_0_0_stf(64, 99) As Integer
        Dim ch_Teki1_1_C_V5_Val0_0_0_bonbon(64, 99) As Integer
        Dim ch_Teki1_1_C_V5_Val0_0_0_bonbon_cnt(64, 99) As Integer
        Dim ch_Teki1_1_C_V5_Val0_0_0_active(64, 99) As Integer
        Dim ch_Teki1_1_C_V5_Val0_0_0_cnt(64) As Integer
        ''' <summary>
        ''' C_L_V5 and C_R_V5 match C_V5 exactly, so the three V5 C_ tables take 3 × 364,260 =
        ''' 1,092,780 bytes.
        ''' </summary>
        Dim ch_Teki1_1_C_L_V5_Val0_0_0_x(64, 99) As Double
        Dim ch_Teki1_1_C_L_V5_Val0_0_0_y(64, 99) As Double
        Dim ch_Teki1_1_C_L_V5_Val0_0_0_dx(64, 99) As Integer
        Dim ch_Teki1_1_C_L_V5_Val0_0_0_dy(64, 99) As Integer
        Dim ch_Teki1_1_C_L_V5_Val0_0_0_dr(64, 99) As Double
        Dim ch_Teki1_1_C_L_V5_Val0_0_0_drt(64, 99) As Integer
        Dim ch_Teki1_1_C_L_V5_Val0_0_0_acnt(64, 99) As Integer
        Dim ch_Teki1_1_C_L_V5_Val0_0_0_stf(64, 99) As Integer
        Dim ch_Teki1_1_C_L_V5_Val0_0_0_bonbon(64, 99) As Integer
        Dim ch_Teki1_1_C_L_V5_Val0_0_0_bonbon_cnt(64, 99) As Integer
        Dim ch_Teki1_1_C_L_V5_Val0_0_0_active(64, 99) As Integer
        Dim ch_Teki1_1_C_L_V5_Val0_0_0_cnt(64) As Integer
        Dim ch_Teki1_1_C_R_V5_Val0_0_0_x(64, 99) As Double
        Dim ch_Teki1_1_C_R_V5_Val0_0_0_y(64, 99) As Double
        Dim ch_Teki1_1_C_R_V5_Val0_0_0_dx(64, 99) As Integer
        Dim ch_Teki1_1_C_R_V5_Val0_0_0_dy(64, 99) As Integer
        Dim ch_Teki1_1_C_R_V5_Val0_0_0_dr(64, 99) As Double
        Dim ch_Teki1_1_C_R_V5_Val0_0_0_drt(64, 99) As Integer
        Dim ch_Teki1_1_C_R_V5_Val0_0_0_acnt(64, 99) As Integer
        Dim ch_Teki1_1_C_R_V5_Val0_0_0_stf(64, 99) As Integer
        Dim ch_Teki1_1_C_R_V5_Val0_0_0_bonbon(64, 99) As Integer
        Dim ch_Teki1_1_C_R_V5_Val0_0_0_bonbon_cnt(64, 99) As Integer
        Dim ch_Teki1_1_C_R_V5_Val0_0_0_active(64, 99) As Integer
        Dim ch_Teki1_1_C_R_V5_Val0_0_0_cnt(64) As Integer
        ''' <summary>
        ''' The largest second bound in the C_ groups. Each array has 65 × 140 = 9,100 entries:
        ''' 72,800 bytes for the Double arrays and 36,400 bytes for the Integer ones.
        ''' </summary>
        Dim ch_Teki1_1_C_V7_Val0_0_0_x(64, 139) As Double
        ''' <summary>
        ''' Three Double arrays of 72,800 bytes and eight Integer arrays of 36,400 make 509,600
        ''' bytes, 509,860 with _cnt, for each of C_V7, C_L_V7 and C_R_V7: 1,529,580 bytes for the
        ''' three.
        ''' </summary>
        Dim ch_Teki1_1_C_V7_Val0_0_0_y(64, 139) As Double
        Dim ch_Teki1_1_C_V7_Val0_0_0_dx(64, 139) As Integer
        Dim ch_Teki1_1_C_V7_Val0_0_0_dy(64, 139) As Integer
        Dim ch_Teki1_1_C_V7_Val0_0_0_dr(64, 139) As Double
        Dim ch_Teki1_1_C_V7_Val0_0_0_drt(64, 139) As Integer
        Dim ch_Teki1_1_C_V7_Val0_0_0_acnt(64, 139) As Integer
        Dim ch_Teki1_1_C_V7_Val0_0_0_stf(64, 139) As Integer
        Dim ch_Teki1_1_C_V7_Val0_0_0_bonbon(64, 139) As Integer
        Dim ch_Teki1_1_C_V7_Val0_0_0_bonbon_cnt(64, 139) As Integer
        Dim ch_Teki1_1_C_V7_Val0_0_0_active(64, 139) As Integer
        Dim ch_Teki1_1_C_V7_Val0_0_0_cnt(64) As Integer
        Dim ch_Teki1_1_C_L_V7_Val0_0_0_x(64, 139) As Double
        Dim ch_Teki1_1_C_L_V7_Val0_0_0_y(64, 139) As Double
        Dim ch_Teki1_1_C_L_V7_Val0_0_0_dx(64, 139) As Integer
        Dim ch_Teki1_1_C_L_V7_Val0_0_0_dy(64, 139) As Integer
        Dim ch_Teki1_1_C_L_V7_Val0_0_0_dr(64, 139) As Double
        Dim ch_Teki1_1_C_L_V7_Val0_0_0_drt(64, 139) As Integer
        Dim ch_Teki1_1_C_L_V7_Val0_0_0_acnt(64, 139) As Integer
        Dim ch_Teki1_1_C_L_V7_Val0_0_0_stf(64, 139) As Integer
        Dim ch_Teki1_1_C_L_V7_Val0_0_0_bonbon(64, 139) As Integer
        Dim ch_Teki1_1_C_L_V7_Val0_0_0_bonbon_cnt(64, 139) As Integer
        Dim ch_Teki1_1_C_L_V7_Val0_0_0_active(64, 139) As Integer
        Dim ch_Teki1_1_C_L_V7_Val0_0_0_cnt(64) As Integer
        Dim ch_Teki1_1_C_R_V7_Val0_0_0_x(64, 139) As Double
        Dim ch_Teki1_1_C_R_V7_Val0_0_0_y(64, 139) As Double
        Dim ch_Teki1_1_C_R_V7_Val0_0_0_dx(64, 139) As Integer
        Dim ch_Teki1_1_C_R_V7_Val0_0_0_dy(64, 139) As Integer
        Dim ch_Teki1_1_C_R_V7_Val0_0_0_dr(64, 139) As Double
        Dim ch_Teki1_1_C_R_V7_Val0_0_0_drt(64, 139) As Integer
        Dim ch_Teki1_1_C_R_V7_Val0_0_0_acnt(64, 139) As Integer
        Dim ch_Teki1_1_C_R_V7_Val0_0_0_stf(64, 139) As Integer
        Dim ch_Teki1_1_C_R_V7_Val0_0_0_bonbon(64, 139) As Integer
        Dim ch_Teki1_1_C_R_V7_Val0_0_0_bonbon_cnt(64, 139) As Integer
        Dim ch_Teki1_1_C_R_V7_Val0_0_0_active(64, 139) As Integer
        Dim ch_Teki1_1_C_R_V7_Val0_0_0_cnt(64) As Integer
        ''' <summary>
        ''' Arm_L_V5 has the same bounds and element types as C_L_V5 but separate storage, so values
        ''' copy between them index for index with no conversion.
        ''' </summary>
        Dim ch_Teki1_1_Arm_L_V5_Val0_0_0_x(64, 99) As Double
        Dim ch_Teki1_1_Arm_L_V5_Val0_0_0_y(64, 99) As Double
        Dim ch_Teki1_1_Arm_L_V5_Val0_0_0_dx(64, 99) As Integer
        Dim ch_Teki1_1_Arm_L_V5_Val0_0_0_dy(64, 99) As Integer
        Dim ch_Teki1_1_Arm_L_V5_Val0_0_0_dr(64, 99) As Double
        Dim ch_Teki1_1_Arm_L_V5_Val0_0_0_drt(64, 99) As Integer
        Dim ch_Teki1_1_Arm_L_V5_Val0_0_0_acnt(64, 99) As Integer
        Dim ch_Teki1_1_Arm_L_V5_Val0_0_0_stf(64, 99) As Integer
        Dim ch_Teki1_1_Arm_L_V5_Val0_0_0_bonbon(64, 99) As Integer
        Dim ch_Teki1_1_Arm_L_V5_Val0_0_0_bonbon_cnt(64, 99) As Integer
        Dim ch_Teki1_1_Arm_L_V5_Val0_0_0_active(64, 99) As Integer
        Dim ch_Teki1_1_Arm_L_V5_Val0_0_0_cnt(64) As Integer
        Dim ch_Teki1_1_Arm_R_V5_Val0_0_0_x(64, 99) As Double
        Dim ch_Teki1_1_Arm_R_V5_Val0_0_0_y(64, 99) As Double
        Dim ch_Teki1_1_Arm_R_V5_Val0_0_0_dx(64, 99) As Integer
        Dim ch_Teki1_1_Arm_R_V5_Val0_0_0_dy(64, 99) As Integer
        Dim ch_Teki1_1_Arm_R_V5_Val0_0_0_dr(64, 99) As Double
        Dim ch_Teki1_1_Arm_R_V5_Val0_0_0_drt(64, 99) As Integer
        Dim ch_Teki1_1_Arm_R_V5_Val0_0_0_acnt(64, 99) As Integer
        Dim ch_Teki1_1_Arm_R_V5_Val0_0_0_stf(64, 99) As Integer
        Dim ch_Teki1_1_Arm_R_V5_Val0_0_0_bonbon(64, 99) As Integer
        Dim ch_Teki1_1_Arm_R_V5_Val0_0_0_bonbon_cnt(64, 99) As Integer
        Dim ch_Teki1_1_Arm_R_V5_Val0_0_0_active(64, 99) As Integer
        Dim ch_Teki1_1_Arm_R_V5_Val0_0_0_cnt(64) As Integer
        ''' <summary>
        ''' The Arm V7 tables use the bound 139 of the C_ V7 tables, 140 slots for each first index.
        ''' </summary>
        Dim ch_Teki1_1_Arm_L_V7_Val0_0_0_x(64, 139) As Double
        Dim ch_Teki1_1_Arm_L_V7_Val0_0_0_y(64, 139) As Double
        Dim ch_Teki1_1_Arm_L_V7_Val0_0_0_dx(64, 139) As Integer
        Dim ch_Teki1_1_Arm_L_V7_Val0_0_0_dy(64, 139) As Integer
        Dim ch_Teki1_1_Arm_L_V7_Val0_0_0_dr(64, 139) As Double
        Dim ch_Teki1_1_Arm_L_V7_Val0_0_0_drt(64, 139) As Integer
        Dim ch_Teki1_1_Arm_L_V7_Val0_0_0_acnt(64, 139) As Integer
        Dim ch_Teki1_1_Arm_L_V7_Val0_0_0_stf(64, 139) As Integer
        Dim ch_Teki1_1_Arm_L_V7_Val0_0_0_bonbon(64, 139) As Integer
        Dim ch_Teki1_1_Arm_L_V7_Val0_0_0_bonbon_cnt(64, 139) As Integer
        Dim ch_Teki1_1_Arm_L_V7_Val0_0_0_active(64, 139) As Integer
        Dim ch_Teki1_1_Arm_L_V7_Val0_0_0_cnt(64) As Integer
        Dim ch_Teki1_1_Arm_R_V7_Val0_0_0_x(64, 139) As Double
        Dim ch_Teki1_1_Arm_R_V7_Val0_0_0_y(64, 139) As Double
        Dim ch_Teki1_1_Arm_R_V7_Val0_0_0_dx(64, 139) As Integer
        Dim ch_Teki1_1_Arm_R_V7_Val0_0_0_dy(64, 139) As Integer
        Dim ch_Teki1_1_Arm_R_V7_Val0_0_0_dr(64, 139) As Double
        Dim ch_Teki1_1_Arm_R_V7_Val0_0_0_drt(64, 139) As Integer
        Dim ch_Teki1_1_Arm_R_V7_Val0_0_0_acnt(64, 139) As Integer
        Dim ch_Teki1_1_Arm_R_V7_Val0_0_0_stf(64, 139) As Integer
        Dim ch_Teki1_1_Arm_R_V7_Val0_0_0_bonbon(64, 139) As Integer
        Dim ch_Teki1_1_Arm_R_V7_Val0_0_0_bonbon_cnt(64, 139) As Integer
        Dim ch_Teki1_1_Arm_R_V7_Val0_0_0_active(64, 139) As Integer
        Dim ch_Teki1_1_Arm_R_V7_Val0_0_0_cnt(64) As Integer
        ''' <summary>
        ''' YW_V2 repeats the C_V2 layout: three tables, Val0, Val1 and Val2, of bound 39, each with
        ''' its own _cnt.
        ''' </summary>
        Dim ch_Teki1_1_YW_V2_Val0_0_0_x(64, 39) As Double
        Dim ch_Teki1_1_YW_V2_Val0_0_0_y(64, 39) As Double
        Dim ch_Teki1_1_YW_V2_Val0_0_0_dx(64, 39) As Integer
        Dim ch_Teki1_1_YW_V2_Val0_0_0_dy(64, 39) As Integer
        Dim ch_Teki1_1_YW_V2_Val0_0_0_dr(64, 39) As Double
        Dim ch_Teki1_1_YW_V2_Val0_0_0_drt(64, 39) As Integer
        Dim ch_Teki1_1_YW_V2_Val0_0_0_acnt(64, 39) As Integer
        Dim ch_Teki1_1_YW_V2_Val0_0_0_stf(64, 39) As Integer
        Dim ch_Teki1_1_YW_V2_Val0_0_0_bonbon(64, 39) As Integer
        Dim ch_Teki1_1_YW_V2_Val0_0_0_bonbon_cnt(64, 39) As Integer
        Dim ch_Teki1_1_YW_V2_Val0_0_0_active(64, 39) As Integer
        Dim ch_Teki1_1_YW_V2_Val0_0_0_cnt(64) As Integer
        Dim ch_Teki1_1_YW_V2_Val1_0_0_x(64, 39) As Double
        Dim ch_Teki1_1_YW_V2_Val1_0_0_y(64, 39) As Double
        Dim ch_Teki1_1_YW_V2_Val1_0_0_dx(64, 39) As Integer
        Dim ch_Teki1_1_YW_V2_Val1_0_0_dy(64, 39) As Integer
        Dim ch_Teki1_1_YW_V2_Val1_0_0_dr(64, 39) As Double
        Dim ch_Teki1_1_YW_V2_Val1_0_0_drt(64, 39) As Integer
        Dim ch_Teki1_1_YW_V2_Val1_0_0_acnt(64, 39) As Integer
        Dim ch_Teki1_1_YW_V2_Val1_0_0_stf(64, 39) As Integer
        Dim ch_Teki1_1_YW_V2_Val1_0_0_bonbon(64, 39) As Integer
        Dim ch_Teki1_1_YW_V2_Val1_0_0_bonbon_cnt(64, 39) As Integer
        Dim ch_Teki1_1_YW_V2_Val1_0_0_active(64, 39) As Integer
        Dim ch_Teki1_1_YW_V2_Val1_0_0_cnt(64) As Integer
        Dim ch_Teki1_1_YW_V2_Val2_0_0_x(64, 39) As Double
        Dim ch_Teki1_1_YW_V2_Val2_0_0_y(64, 39) As Double
        Dim ch_Teki1_1_YW_V2_Val2_0_0_dx(64, 39) As Integer
        Dim ch_Teki1_1_YW_V2_Val2_0_0_dy(64, 39) As Integer
        Dim ch_Teki1_1_YW_V2_Val2_0_0_dr(64, 39) As Double
        Dim ch_Teki1_1_YW_V2_Val2_0_0_drt(64, 39) As Integer
        Dim ch_Teki1_1_YW_V2_Val2_0_0_acnt(64, 39) As Integer
        Dim ch_Teki1_1_YW_V2_Val2_0_0_stf(64, 39) As Integer
        Dim ch_Teki1_1_YW_V2_Val2_0_0_bonbon(64, 39) As Integer
        Dim ch_Teki1_1_YW_V2_Val2_0_0_bonbon_cnt(64, 39) As Integer
        Dim ch_Teki1_1_YW_V2_Val2_0_0_active(64, 39) As Integer
        Dim ch_Teki1_1_YW_V2_Val2_0_0_cnt(64) As Integer
        ''' <summary>
        ''' Hou_C_V1, Hou_L_V1 and Hou_R_V1 each have two tables, Val0 and Val1, of bound 19; the
        ''' six tables together take 6 × 73,060 = 438,360 bytes.
        ''' </summary>
        Dim ch_Teki1_1_Hou_C_V1_Val0_0_0_x(64, 19) As Double
        Dim ch_Teki1_1_Hou_C_V1_Val0_0_0_y(64, 19) As Double
        Dim ch_Teki1_1_Hou_C_V1_Val0_0_0_dx(64, 19) As Integer
        Dim ch_Teki1_1_Hou_C_V1_Val0_0_0_dy(64, 19) As Integer
        Dim ch_Teki1_1_Hou_C_V1_Val0_0_0_dr(64, 19) As Double
        Dim ch_Teki1_1_Hou_C_V1_Val0_0_0_drt(64, 19) As Integer
        Dim ch_Teki1_1_Hou_C_V1_Val0_0_0_acnt(64, 19) As Integer
        Dim ch_Teki1_1_Hou_C_V1_Val0_0_0_stf(64, 19) As Integer
        Dim ch_Teki1_1_Hou_C_V1_Val0_0_0_bonbon(64, 19) As Integer
        Dim ch_Teki1_1_Hou_C_V1_Val0_0_0_bonbon_cnt(64, 19) As Integer
        Dim ch_Teki1_1_Hou_C_V1_Val0_0_0_active(64, 19) As Integer
        Dim ch_Teki1_1_Hou_C_V1_Val0_0_0_cnt(64) As Integer
        Dim ch_Teki1_1_Hou_C_V1_Val1_0_0_x(64, 19) As Double
        Dim ch_Teki1_1_Hou_C_V1_Val1_0_0_y(64, 19) As Double
        Dim ch_Teki1_1_Hou_C_V1_Val1_0_0_dx(64, 19) As Integer
        Dim ch_Teki1_1_Hou_C_V1_Val1_0_0_dy(64, 19) As Integer
        Dim ch_Teki1_1_Hou_C_V1_Val1_0_0_dr(64, 19) As Double
        Dim ch_Teki1_1_Hou_C_V1_Val1_0_0_drt(64, 19) As Integer
        Dim ch_Teki1_1_Hou_C_V1_Val1_0_0_acnt(64, 19) As Integer
        Dim ch_Teki1_1_Hou_C_V1_Val1_0_0_stf(64, 19) As Integer
        Dim ch_Teki1_1_Hou_C_V1_Val1_0_0_bonbon(64, 19) As Integer
        Dim ch_Teki1_1_Hou_C_V1_Val1_0_0_bonbon_cnt(64, 19) As Integer
        Dim ch_Teki1_1_Hou_C_V1_Val1_0_0_active(64, 19) As Integer
        Dim ch_Teki1_1_Hou_C_V1_Val1_0_0_cnt(64) As Integer
        Dim ch_Teki1_1_Hou_L_V1_Val0_0_0_x(64, 19) As Double
        Dim ch_Teki1_1_Hou_L_V1_Val0_0_0_y(64, 19) As Double
        Dim ch_Teki1_1_Hou_L_V1_Val0_0_0_dx(64, 19) As Integer
        Dim ch_Teki1_1_Hou_L_V1_Val0_0_0_dy(64, 19) As Integer
        Dim ch_Teki1_1_Hou_L_V1_Val0_0_0_dr(64, 19) As Double
        Dim ch_Teki1_1_Hou_L_V1_Val0_0_0_drt(64, 19) As Integer
        Dim ch_Teki1_1_Hou_L_V1_Val0_0_0_acnt(64, 19) As Integer
        Dim ch_Teki1_1_Hou_L_V1_Val0_0_0_stf(64, 19) As Integer
        Dim ch_Teki1_1_Hou_L_V1_Val0_0_0_bonbon(64, 19) As Integer
        Dim ch_Teki1_1_Hou_L_V1_Val0_0_0_bonbon_cnt(64, 19) As Integer
        Dim ch_Teki1_1_Hou_L_V1_Val0_0_0_active(64, 19) As Integer
        Dim ch_Teki1_1_Hou_L_V1_Val0_0_0_cnt(64) As Integer
        Dim ch_Teki1_1_Hou_L_V1_Val1_0_0_x(64, 19) As Double
        Dim ch_Teki1_1_Hou_L_V1_Val1_0_0_y(64, 19) As Double
        Dim ch_Teki1_1_Hou_L_V1_Val1_0_0_dx(64, 19) As Integer
        Dim ch_Teki1_1_Hou_L_V1_Val1_0_0_dy(64, 19) As Integer
        Dim ch_Teki1_1_Hou_L_V1_Val1_0_0_dr(64, 19) As Double
        Dim ch_Teki1_1_Hou_L_V1_Val1_0_0_drt(64, 19) As Integer
        Dim ch_Teki1_1_Hou_L_V1_Val1_0_0_acnt(64, 19) As Integer
        Dim ch_Teki1_1_Hou_L_V1_Val1_0_0_stf(64, 19) As Integer
        Dim ch_Teki1_1_Hou_L_V1_Val1_0_0_bonbon(64, 19) As Integer
        Dim ch_Teki1_1_Hou_L_V1_Val1_0_0_bonbon_cnt(64, 19) As Integer
        Dim ch_Teki1_1_Hou_L_V1_Val1_0_0_active(64, 19) As Integer
        Dim ch_Teki1_1_Hou_L_V1_Val1_0_0_cnt(64) As Integer
        Dim ch_Teki1_1_Hou_R_V1_Val0_0_0_x(64, 19) As Double
        Dim ch_Teki1_1_Hou_R_V1_Val0_0_0_y(64, 19) As Double
        Dim ch_Teki1_1_Hou_R_V1_Val0_0_0_dx(64, 19) As Integer
        Dim ch_Teki1_1_Hou_R_V1_Val0_0_0_dy(64, 19) As Integer
        Dim ch_Teki1_1_Hou_R_V1_Val0_0_0_dr(64, 19) As Double
        Dim ch_Teki1_1_Hou_R_V1_Val0_0_0_drt(64, 19) As Integer
        Dim ch_Teki1_1_Hou_R_V1_Val0_0_0_acnt(64, 19) As Integer
        Dim ch_Teki1_1_Hou_R_V1_Val0_0_0_stf(64, 19) As Integer
        Dim ch_Teki1_1_Hou_R_V1_Val0_0_0_bonbon(64, 19) As Integer
        Dim ch_Teki1_1_Hou_R_V1_Val0_0_0_bonbon_cnt(64, 19) As Integer
        Dim ch_Teki1_1_Hou_R_V1_Val0_0_0_active(64, 19) As Integer
        Dim ch_Teki1_1_Hou_R_V1_Val0_0_0_cnt(64) As Integer
        Dim ch_Teki1_1_Hou_R_V1_Val1_0_0_x(64, 19) As Double
        Dim ch_Teki1_1_Hou_R_V1_Val1_0_0_y(64, 19) As Double
        Dim ch_Teki1_1_Hou_R_V1_Val1_0_0_dx(64, 19) As Integer
        Dim ch_Teki1_1_Hou_R_V1_Val1_0_0_dy(64, 19) As Integer
        Dim ch_Teki1_1_Hou_R_V1_Val1_0_0_dr(64, 19) As Double
        Dim ch_Teki1_1_Hou_R_V1_Val1_0_0_drt(64, 19) As Integer
        Dim ch_Teki1_1_Hou_R_V1_Val1_0_0_acnt(64, 19) As Integer
        Dim ch_Teki1_1_Hou_R_V1_Val1_0_0_stf(64, 19) As Integer
        Dim ch_Teki1_1_Hou_R_V1_Val1_0_0_bonbon(64, 19) As Integer
        Dim ch_Teki1_1_Hou_R_V1_Val1_0_0_bonbon_cnt(64, 19) As Integer
        Dim ch_Teki1_1_Hou_R_V1_Val1_0_0_active(64, 19) As Integer
        Dim ch_Teki1_1_Hou_R_V1_Val1_0_0_cnt(64) As Integer
        ''' <summary>
        ''' The second bound 35 gives 36 slots. Neither this group nor the _0_0_1 group has an stf
        ''' array.
        ''' </summary>
        Dim ch_Teki1_1_V36_Val0_0_0_x(64, 35) As Double
        ''' <summary>
        ''' With no stf array each V36 table has three Double arrays of 18,720 bytes and seven
        ''' Integer arrays of 9,360 bytes: 121,680 bytes, plus 260 for _cnt.
        ''' </summary>
        Dim ch_Teki1_1_V36_Val0_0_0_y(64, 35) As Double
        Dim ch_Teki1_1_V36_Val0_0_0_dx(64, 35) As Integer
        Dim ch_Teki1_1_V36_Val0_0_0_dy(64, 35) As Integer
        Dim ch_Teki1_1_V36_Val0_0_0_dr(64, 35) As Double
        Dim ch_Teki1_1_V36_Val0_0_0_drt(64, 35) As Integer
        Dim ch_Teki1_1_V36_Val0_0_0_acnt(64, 35) As Integer
        Dim ch_Teki1_1_V36_Val0_0_0_bonbon(64, 35) As Integer
        Dim ch_Teki1_1_V36_Val0_0_0_bonbon_cnt(64, 35) As Integer
        Dim ch_Teki1_1_V36_Val0_0_0_active(64, 35) As Integer
        Dim ch_Teki1_1_V36_Val0_0_0_cnt(64) As Integer
        ''' <summary>
        ''' The second V36 table changes the last digit, _0_0_1, unlike the V1 and V2 groups, whose
        ''' further tables change the digit after Val.
        ''' </summary>
        Dim ch_Teki1_1_V36_Val0_0_1_x(64, 35) As Double
        Dim ch_Teki1_1_V36_Val0_0_1_y(64, 35) As Double
        Dim ch_Teki1_1_V36_Val0_0_1_dx(64, 35) As Integer
        Dim ch_Teki1_1_V36_Val0_0_1_dy(64, 35) As Integer
        Dim ch_Teki1_1_V36_Val0_0_1_dr(64, 35) As Double
        Dim ch_Teki1_1_V36_Val0_0_1_drt(64, 35) As Integer
        Dim ch_Teki1_1_V36_Val0_0_1_acnt(64, 35) As Integer
        Dim ch_Teki1_1_V36_Val0_0_1_bonbon(64, 35) As Integer
        Dim ch_Teki1_1_V36_Val0_0_1_bonbon_cnt(64, 35) As Integer
        Dim ch_Teki1_1_V36_Val0_0_1_active(64, 35) As Integer
        Dim ch_Teki1_1_V36_Val0_0_1_cnt(64) As Integer
        ''' <summary>
        ''' The second bound 107 gives 108 slots, so 65 × 108 = 7,020 entries per array in each of
        ''' the En_C, En_L and En_R groups.
        ''' </summary>
        Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_x(64, 107) As Double
        ''' <summary>
        ''' The bound 107 is not of the 20 × N − 1 form, since 108 is not a multiple of 20. Each
        ''' table holds 168,480 bytes of Doubles and 224,640 of Integers, 393,120 plus 260 for _cnt.
        ''' </summary>
        Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_y(64, 107) As Double
        Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_dx(64, 107) As Integer
        Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_dy(64, 107) As Integer
        Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(64, 107) As Double
        Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_drt(64, 107) As Integer
        Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_acnt(64, 107) As Integer
        Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_stf(64, 107) As Integer
        Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon(64, 107) As Integer
        Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon_cnt(64, 107) As Integer
        Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_active(64, 107) As Integer
        Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(64) As Integer
        Dim ch_Teki1_1_V18_108_En_L_Val0_0_0_x(64, 107) As Double
        Dim ch_Teki1_1_V18_108_En_L_Val0_0_0_y(64, 107) As Double
        Dim ch_Teki1_1_V18_108_En_L_Val0_0_0_dx(64, 107) As Integer
        Dim ch_Teki1_1_V18_108_En_L_Val0_0_0_dy(64, 107) As Integer
        Dim ch_Teki1_1_V18_108_En_L_Val0_0_0_dr(64, 107) As Double
        Dim ch_Teki1_1_V18_108_En_L_Val0_0_0_drt(64, 107) As Integer
        Dim ch_Teki1_1_V18_108_En_L_Val0_0_0_acnt(64, 107) As Integer
        Dim ch_Teki1_1_V18_108_En_L_Val0_0_0_stf(64, 107) As Integer
        Dim ch_Teki1_1_V18_108_En_L_Val0_0_0_bonbon(64, 107) As Integer
        Dim ch_Teki1_1_V18_108_En_L_Val0_0_0_bonbon_cnt(64, 107) As Integer
        Dim ch_Teki1_1_V18_108_En_L_Val0_0_0_active(64, 107) As Integer
        Dim ch_Teki1_1_V18_108_En_L_Val0_0_0_cnt(64) As Integer
        Dim ch_Teki1_1_V18_108_En_R_Val0_0_0_x(64, 107) As Double
        Dim ch_Teki1_1_V18_108_En_R_Val0_0_0_y(64, 107) As Double
        Dim ch_Teki1_1_V18_108_En_R_Val0_0_0_dx(64, 107) As Integer
        Dim ch_Teki1_1_V18_108_En_R_Val0_0_0_dy(64, 107) As Integer
        Dim ch_Teki1_1_V18_108_En_R_Val0_0_0_dr(64, 107) As Double
        Dim ch_Teki1_1_V18_108_En_R_Val0_0_0_drt(64, 107) As Integer
        Dim ch_Teki1_1_V18_108_En_R_Val0_0_0_acnt(64, 107) As Integer
        Dim ch_Teki1_1_V18_108_En_R_Val0_0_0_stf(64, 107) As Integer
        Dim ch_Teki1_1_V18_108_En_R_Val0_0_0_bonbon(64, 107) As Integer
        Dim ch_Teki1_1_V18_108_En_R_Val0_0_0_bonbon_cnt(64, 107) As Integer
        Dim ch_Teki1_1_V18_108_En_R_Val0_0_0_active(64, 107) As Integer
        Dim ch_Teki1_1_V18_108_En_R_Val0_0_0_cnt(64) As Integer
        ''' <summary>
        ''' Setuno_L_V3 and Setuno_R_V3 follow the V3 shape, bound 59 and 60 slots; no Setuno table
        ''' exists without L or R.
        ''' </summary>
        Dim ch_Teki1_1_Setuno_L_V3_Val0_0_0_x(64, 59) As Double
        Dim ch_Teki1_1_Setuno_L_V3_Val0_0_0_y(64, 59) As Double
        Dim ch_Teki1_1_Setuno_L_V3_Val0_0_0_dx(64, 59) As Integer
        Dim ch_Teki1_1_Setuno_L_V3_Val0_0_0_dy(64, 59) As Integer
        Dim ch_Teki1_1_Setuno_L_V3_Val0_0_0_dr(64, 59) As Double
        Dim ch_Teki1_1_Setuno_L_V3_Val0_0_0_drt(64, 59) As Integer
        Dim ch_Teki1_1_Setuno_L_V3_Val0_0_0_acnt(64, 59) As Integer
        Dim ch_Teki1_1_Setuno_L_V3_Val0_0_0_stf(64, 59) As Integer
        Dim ch_Teki1_1_Setuno_L_V3_Val0_0_0_bonbon(64, 59) As Integer
        Dim ch_Teki1_1_Setuno_L_V3_Val0_0_0_bonbon_cnt(64, 59) As Integer
        Dim ch_Teki1_1_Setuno_L_V3_Val0_0_0_active(64, 59) As Integer
        Dim ch_Teki1_1_Setuno_L_V3_Val0_0_0_cnt(64) As Integer
        Dim ch_Teki1_1_Setuno_R_V3_Val0_0_0_x(64, 59) As Double
        Dim ch_Teki1_1_Setuno_R_V3_Val0_0_0_y(64, 59) As Double
        Dim ch_Teki1_1_Setuno_R_V3_Val0_0_0_dx(64, 59) As Integer
        Dim ch_Teki1_1_Setuno_R_V3_Val0_0_0_dy(64, 59) As Integer
        Dim ch_Teki1_1_Setuno_R_V3_Val0_0_0_dr(64, 59) As Double
        Dim ch_Teki1_1_Setuno_R_V3_Val0_0_0_drt(64, 59) As Integer
        Dim ch_Teki1_1_Setuno_R_V3_Val0_0_0_acnt(64, 59) As Integer
        Dim ch_Teki1_1_Setuno_R_V3_Val0_0_0_stf(64, 59) As Integer
        Dim ch_Teki1_1_Setuno_R_V3_Val0_0_0_bonbon(64, 59) As Integer
        Dim ch_Teki1_1_Setuno_R_V3_Val0_0_0_bonbon_cnt(64, 59) As Integer
        Dim ch_Teki1_1_Setuno_R_V3_Val0_0_0_active(64, 59) As Integer
        Dim ch_Teki1_1_Setuno_R_V3_Val0_0_0_cnt(64) As Integer
        ''' <summary>
        ''' BW_V2 repeats the C_V2 and YW_V2 layout of three tables of bound 39. Each group declares
        ''' its own bounds, so keeping the three groups the same shape means editing all three.
        ''' </summary>
        Dim ch_Teki1_1_BW_V2_Val0_0_0_x(64, 39) As Double
        Dim ch_Teki1_1_BW_V2_Val0_0_0_y(64, 39) As Double
        Dim ch_Teki1_1_BW_V2_Val0_0_0_dx(64, 39) As Integer
        Dim ch_Teki1_1_BW_V2_Val0_0_0_dy(64, 39) As Integer
        Dim ch_Teki1_1_BW_V2_Val0_0_0_dr(64, 39) As Double
        Dim ch_Teki1_1_BW_V2_Val0_0_0_drt(64, 39) As Integer
        Dim ch_Teki1_1_BW_V2_Val0_0_0_acnt(64, 39) As Integer
        Dim ch_Teki1_1_BW_V2_Val0_0_0_stf(64, 39) As Integer
        Dim ch_Teki1_1_BW_V2_Val0_0_0_bonbon(64, 39) As Integer
        Dim ch_Teki1_1_BW_V2_Val0_0_0_bonbon_cnt(64, 39) As Integer
        Dim ch_Teki1_1_BW_V2_Val0_0_0_active(64, 39) As Integer
        Dim ch_Teki1_1_BW_V2_Val0_0_0_cnt(64) As Integer
        Dim ch_Teki1_1_BW_V2_Val1_0_0_x(64, 39) As Double
        Dim ch_Teki1_1_BW_V2_Val1_0_0_y(64, 39) As Double
        Dim ch_Teki1_1_BW_V2_Val1_0_0_dx(64, 39) As Integer
        Dim ch_Teki1_1_BW_V2_Val1_0_0_dy(64, 39) As Integer
        Dim ch_Teki1_1_BW_V2_Val1_0_0_dr(64, 39) As Double
        Dim ch_Teki1_1_BW_V2_Val1_0_0_drt(64, 39) As Integer
        Dim ch_Teki1_1_BW_V2_Val1_0_0_acnt(64, 39) As Integer
        Dim ch_Teki1_1_BW_V2_Val1_0_0_stf(64, 39) As Integer
        Dim ch_Teki1_1_BW_V2_Val1_0_0_bonbon(64, 39) As Integer
        Dim ch_Teki1_1_BW_V2_Val1_0_0_bonbon_cnt(64, 39) As Integer
        Dim ch_Teki1_1_BW_V2_Val1_0_0_active(64, 39) As Integer
        Dim ch_Teki1_1_BW_V2_Val1_0_0_cnt(64) As Integer
        Dim ch_Teki1_1_BW_V2_Val2_0_0_x(64, 39) As Double
        Dim ch_Teki1_1_BW_V2_Val2_0_0_y(64, 39) As Double
        Dim ch_Teki1_1_BW_V2_Val2_0_0_dx(64, 39) As Integer
        Dim ch_Teki1_1_BW_V2_Val2_0_0_dy(64, 39) As Integer
        Dim ch_Teki1_1_BW_V2_Val2_0_0_dr(64, 39) As Double
        Dim ch_Teki1_1_BW_V2_Val2_0_0_drt(64, 39) As Integer
        Dim ch_Teki1_1_BW_V2_Val2_0_0_acnt(64, 39) As Integer
        Dim ch_Teki1_1_BW_V2_Val2_0_0_stf(64, 39) As Integer
        Dim ch_Teki1_1_BW_V2_Val2_0_0_bonbon(64, 39) As Integer
        Dim ch_Teki1_1_BW_V2_Val2_0_0_bonbon_cnt(64, 39) As Integer
        Dim ch_Teki1_1_BW_V2_Val2_0_0_active(64, 39) As Integer
        Dim ch_Teki1_1_BW_V2_Val2_0_0_cnt(64) As Integer
        ''' <summary>
        ''' A single Integer starting at 0, not one of the ch_Item1_1 arrays below, so it holds one
        ''' value for the whole form.
        ''' </summary>
        Dim ch_Item1_1_Jiki1_1_Speed As Integer = 0
        ''' <summary>
        ''' 65 × 9 = 585 entries per array. Active and Active2 are separate arrays, and both start
        ''' at 0.
        ''' </summary>
        Dim ch_Item1_1_x(64, 8) As Integer
        ''' <summary>
        ''' dr1_1 is the only Double among the twelve item arrays: it takes 4,680 bytes and each of
        ''' the eleven Integer arrays 2,340, 30,420 bytes in all. Unlike the ch_Teki1_1 tables, the
        ''' item tables have no _cnt array.
        ''' </summary>
        Dim ch_Item1_1_y(64, 8) As Integer
        Dim ch_Item1_1_dx(64, 8) As Integer
        Dim ch_Item1_1_dy(64, 8) As Integer
        ''' <summary>
        ''' cnt1_1 and cn1_1 are separate arrays, as are acnt and acn below.
        ''' </summary>
        Dim ch_Item1_1_cnt1_1(64, 8) As Integer
        Dim ch_Item1_1_cn1_1(64, 8) As Integer
        Dim ch_Item1_1_drt1_1(64, 8) As Integer
        Dim ch_Item1_1_dr1_1(64, 8) As Double
        Dim ch_Item1_1_acnt(64, 8) As Integer
        Dim ch_Item1_1_acn(64, 8) As Integer
        Dim ch_Item1_1_Active(64, 8) As Integer
        Dim ch_Item1_1_Active2(64, 8) As Integer
        ''' <summary>
        ''' The three GameOver counters are scalars starting at 0, unlike most of the state above,
        ''' which lives in arrays.
        ''' </summary>
        Dim ch_GameOver_Scnt As Integer = 0
        Dim ch_GameOver1_1_Gcnt As Integer = 0
        Dim ch_GameOver1_1_Gcn As Integer = 0
End Class
