Imports System.Drawing
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices  'APIを使用するために必要!(DLLImportに必要)
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every field initializer, including CanvasWork and all the tables below, runs after the base
    ''' Form constructor and before InitializeComponent. All arrays are therefore already allocated
    ''' when the controls are created.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' CanvasWork below takes its width from B1280 and its height from B720.
    ''' </summary>
    Dim B1280 As Integer = 1280
    ''' <summary>
    ''' B720 is read only once, when CanvasWork is created. Assigning a new value later leaves the
    ''' bitmap at 720 rows, so a different canvas height needs a new Bitmap as well as a new value
    ''' here.
    ''' </summary>
    Dim B720 As Integer = 720
    ''' <summary>
    ''' B640 is a literal and is not computed from B1280. It equals 1280 / 2 = 640 only while both
    ''' keep their current values; editing B1280 does not move it.
    ''' </summary>
    Dim B640 As Integer = 640
    ''' <summary>
    ''' ch_Back0_0_0_Dx further down copies this value during construction. Keep this declaration
    ''' above that one, or the copy would see 0.
    ''' </summary>
    Dim WG As Integer = 320
    ''' <summary>
    ''' HG starts at 0. Unlike WG, whose value ch_Back0_0_0_Dx copies, nothing in this file copies
    ''' HG anywhere. Used as a Bitmap height while still 0, it makes the Bitmap constructor throw
    ''' ArgumentException. Used as the right side of the integer operator \, it throws
    ''' DivideByZeroException.
    ''' </summary>
    Dim HG As Integer = 0
    ''' <summary>
    ''' WG1366 and HG768 are literals that CanvasWork does not read. 1366 × 768 = 1,049,088 pixels,
    ''' against 921,600 for the 1280 by 720 canvas. At 4 bytes per pixel, a bitmap of this size
    ''' would take 4,196,352 bytes.
    ''' </summary>
    Dim WG1366 As Integer = 1366
    Dim HG768 As Integer = 768
    ''' <summary>
    ''' Visual Basic runs field initializers in the order they are written, and before the
    ''' constructor body. B1280 and B720 must therefore stay declared above this line. If they were
    ''' moved below it, they would still be 0 here, and Bitmap would throw ArgumentException for a
    ''' zero size. With the current values the canvas is 1280 by 720. At the default 32 bits per
    ''' pixel that is 1280 × 720 × 4 = 3,686,400 bytes.
    ''' </summary>
    Public CanvasWork As New Bitmap(B1280, B720)
    ''' <summary>
    ''' A Dim field at class level is Private. Only Form1, including its other partial files, can
    ''' reach it, unlike the Public fields such as CanvasWork and the scores.
    ''' </summary>
    Dim m_Back_No As Integer = 0
    ''' <summary>
    ''' m_Jiki_No starts at 1, not 0. These fields are private, so only code inside Form1 can return
    ''' them to their starting values. Otherwise they return to those values only when a new Form1
    ''' is constructed.
    ''' </summary>
    Dim m_Jiki_No As Integer = 1
    Dim m_Jiki_Suu As Integer = 5
    ''' <summary>
    ''' The _On fields are Integer, not Boolean, so they can hold values other than 0 and 1. A test
    ''' written as = 1 and one written as &lt;&gt; 0 then disagree, for example on 2.
    ''' m_Jiki_Suu_Gage_On starts at 1, while m_Lock_On, m_Laser_On and m_Lock_Panel_On start at 0.
    ''' </summary>
    Dim m_Jiki_Suu_Gage_On As Integer = 1
    Dim m_Lock_On As Integer = 0
    ''' <summary>
    ''' m_Lock_On_No and m_Laser_On_No start at 1, while the matching m_Lock_On and m_Laser_On start
    ''' at 0. A newly built form therefore has each number set and each flag clear. The declarations
    ''' do not link the two fields, so changing one leaves the other as it was.
    ''' </summary>
    Dim m_Lock_On_No As Integer = 1
    Dim m_Laser_On As Integer = 0
    Dim m_Laser_On_No As Integer = 1
    Dim m_Lock_Panel_On As Integer = 0
    ''' <summary>
    ''' This field is Public, like the score fields, so code outside Form1 can read and change it.
    ''' It starts at -1200, not at 0.
    ''' </summary>
    Public m_GameTime As Integer = -1200
    ''' <summary>
    ''' Scores are Integer, with a limit of 2,147,483,647. With the Visual Basic default of overflow
    ''' checking on, an addition past that limit throws OverflowException instead of wrapping.
    ''' </summary>
    Public m_Score As Integer = 0
    ''' <summary>
    ''' Each of m_Score_p1 to m_Score_p4 has a matching m_HiScore field below. Adding a fifth score
    ''' means adding both fields.
    ''' </summary>
    Public m_Score_p1 As Integer = 0
    ''' <summary>
    ''' m_Score_p2 to m_Score_p4 share the type, starting value and Public access of m_Score_p1.
    ''' m_Score itself, with no suffix, is a separate field, and no m_HiScore field is declared for
    ''' it.
    ''' </summary>
    Public m_Score_p2 As Integer = 0
    Public m_Score_p3 As Integer = 0
    Public m_Score_p4 As Integer = 0
    ''' <summary>
    ''' m_Score_On is Public and starts at 1, while every score value starts at 0. Being Integer, it
    ''' is compared as a number, so outside code may store any Integer in it, not only 0 or 1.
    ''' </summary>
    Public m_Score_On As Integer = 1
    ''' <summary>
    ''' These four Public counts start at 0, beside the scores. Each is an independent field: the
    ''' declarations do not keep m_Totalsuu equal to any sum of the others. Any such total exists
    ''' only where code assigns it.
    ''' </summary>
    Public m_Gekituisuu As Integer = 0
    Public m_Itemusuu As Integer = 0
    Public m_CoinItemusuu As Integer = 0
    Public m_Totalsuu As Integer = 0
    ''' <summary>
    ''' High scores start at 0 each time the form is constructed.
    ''' </summary>
    Public m_HiScore_p1 As Integer = 0
    ''' <summary>
    ''' The high scores are Integer, like m_Score_p1 to m_Score_p4, so copying a score into its high
    ''' score needs no conversion. If one side became Long and the other stayed Integer, that
    ''' assignment would become a narrowing conversion. With overflow checks on, a value above
    ''' 2,147,483,647 then throws OverflowException.
    ''' </summary>
    Public m_HiScore_p2 As Integer = 0
    Public m_HiScore_p3 As Integer = 0
    Public m_HiScore_p4 As Integer = 0
    ''' <summary>
    ''' igs1_1 is the only field of this group of four that starts below zero, at -1. igs_max1_1 and
    ''' iwfs1_1 start at 0 and D2_1D at 1. Every array in this class has lower bound 0, so -1 used
    ''' directly as an index throws IndexOutOfRangeException.
    ''' </summary>
    Dim igs1_1 As Integer = -1
    Dim igs_max1_1 As Integer = 0
    Dim iwfs1_1 As Integer = 0
    Dim D2_1D As Integer = 1

    ''' <summary>
    ''' The three Click_ fields start at 0. They are separate from m_Boss_Game_On and m_Jiki_No,
    ''' which start at 0 and 1. A write to one of these fields does not change the other.
    ''' </summary>
    Dim Click_Boss_Game_On_No As Integer = 0
    Dim Click_Jiki_No As Integer = 0
    Dim Click_Shot_No As Integer = 0


    ''' <summary>
    ''' Tenmetu starts at 1, and the similarly named m_Jiki_Tenmetu further down starts at 0. They
    ''' are two distinct fields, and the declarations give them no shared value.
    ''' </summary>
    Dim Tenmetu As Integer = 1
    ''' <summary>
    ''' m_Muteki_Mode starts at 0 for each new Form1. It is an instance field, so a value set on one
    ''' form does not reach another Form1 instance.
    ''' </summary>
    Dim m_Muteki_Mode As Integer = 0

    ''' <summary>
    ''' m_SpeedUp_On and m_BackFire_On both start at 1. They are private, so only Form1's own code,
    ''' including its other partial files, can turn them off.
    ''' </summary>
    Dim m_SpeedUp_On As Integer = 1
    Dim m_BackFire_On As Integer = 1
    ''' <summary>
    ''' Er5550 and Er6550 hold fixed negative literals 1000 apart, -5550 and -6550. They are Dim
    ''' fields, not Const, so code can reassign them. A value changed at run time lasts until the
    ''' form is constructed again.
    ''' </summary>
    Dim Er5550 As Integer = -5550
    Dim Er6550 As Integer = -6550

    ''' <summary>
    ''' On_Cnt, On_Px and On_Py start at 0 and are Integer. An implicit conversion from Double to
    ''' one of them rounds to the nearest whole number, with .5 going to the even neighbour: 2.5
    ''' becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Dim On_Cnt As Integer = 0
    Dim On_Px As Integer = 0
    Dim On_Py As Integer = 0

    ''' <summary>
    ''' From m_Di_Blend_On to m_Version_No, each private setting takes its starting value here.
    ''' m_Mouse_On, m_Teki_Bakuen_On, m_Itemu_On, m_Jiki_BladeCircle, m_Kz_Stfr_On, m_CdCg_Lf_On,
    ''' m_Back_On, m_Kabegami00_On and m_Screen_No start at 1. m_Game_Level, m_Blend_Level and
    ''' m_Back_Object_Level start at 5, 2 and 4. Every other field in the run starts at 0.
    ''' </summary>
    Dim m_Di_Blend_On As Integer = 0
    Dim m_Gage_On As Integer = 0
    Dim m_Gage_Y As Integer = 0
    Dim m_Mouse_On As Integer = 1
    ''' <summary>
    ''' The level fields are plain Integer, and their declarations set no range. Each can hold
    ''' anything from -2,147,483,648 to 2,147,483,647, so any limit on the allowed levels must come
    ''' from the code that assigns them.
    ''' </summary>
    Dim m_Game_Level As Integer = 5
    Dim m_AutoPlay_On As Integer = 0
    ''' <summary>
    ''' m_RePlay_Memo_On and m_RePlay_On are independent fields that both start at 0. Setting either
    ''' one leaves the other unchanged.
    ''' </summary>
    Dim m_RePlay_Memo_On As Integer = 0
    Dim m_RePlay_On As Integer = 0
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
    ''' m_Boss_Game_On starts at 0. It is a different field from Click_Boss_Game_On_No above, which
    ''' also starts at 0; neither one follows the other.
    ''' </summary>
    Dim m_Boss_Game_On As Integer = 0
    Dim m_Screen_No As Integer = 1
    ''' <summary>
    ''' S_WG starts at 0 and is not copied from WG. ch_Back0_0_0_Dx, by contrast, receives WG's 320
    ''' during construction. So at construction S_WG is 0 while WG is 320, even though the names are
    ''' close.
    ''' </summary>
    Dim S_WG As Integer = 0
    Dim m_Version_No As Integer = 0


    ''' <summary>
    ''' One Random serves the whole form. On .NET Framework, Random objects created close together
    ''' get the same time-based seed and produce the same values, so new ones are not made per call.
    ''' Inside Form1, this field also hides the Visual Basic Rnd function: the name Rnd refers to
    ''' this object.
    ''' </summary>
    Dim Rnd As New Random

    ''' <summary>
    ''' ch_Back0_0_0_Px starts negative, at -2550, and ch_Back0_0_0_Py positive, at 3550. Both are
    ''' Integer, unlike the Double positions of the ch_Jiki1_1 shot table, so this position holds
    ''' only whole units.
    ''' </summary>
    Dim ch_Back0_0_0_Px As Integer = -2550
    Dim ch_Back0_0_0_Py As Integer = 3550
    ''' <summary>
    ''' This copies WG once, when the form is built, so it starts at 320. That works only because WG
    ''' is declared above. A later change to WG does not reach this field.
    ''' </summary>
    Dim ch_Back0_0_0_Dx As Integer = WG
    ''' <summary>
    ''' ch_Back0_0_0_Dy starts at 0. Together with Dx, which takes 320 from WG, the pair is (320, 0)
    ''' when the form is built.
    ''' </summary>
    Dim ch_Back0_0_0_Dy As Integer = 0

    ''' <summary>
    ''' Background objects: 30 slots (0 to 29) in parallel arrays that share one index. All six
    ''' arrays must keep the same bound.
    ''' </summary>
    Dim ch_Back1_0_0_Obj00_Px(29) As Integer
    ''' <summary>
    ''' Py is indexed 0 to 29, like Px. An index of 30 throws IndexOutOfRangeException on every
    ''' Obj00 array, the Active array included.
    ''' </summary>
    Dim ch_Back1_0_0_Obj00_Py(29) As Integer

    ''' <summary>
    ''' Dx and Dy are Integer, so each step in this table is a whole number. Px + Dx stays an
    ''' Integer sum, and with overflow checks on it throws OverflowException instead of wrapping
    ''' past the Integer limits.
    ''' </summary>
    Dim ch_Back1_0_0_Obj00_Dx(29) As Integer
    Dim ch_Back1_0_0_Obj00_Dy(29) As Integer

    ''' <summary>
    ''' Mrt1_1 and Mr1_1 share the 30-slot index, so each slot keeps its own pair. That pair is
    ''' independent of the single Rt1_1 and Rt1_2 values declared after Active.
    ''' </summary>
    Dim ch_Back1_0_0_Obj00_Mrt1_1(29) As Integer
    Dim ch_Back1_0_0_Obj00_Mr1_1(29) As Integer


    ''' <summary>
    ''' New arrays are filled with zero, so every active flag in this and the other tables starts at
    ''' 0, and every Double position at 0.0.
    ''' </summary>
    Dim ch_Back1_0_0_Obj00_Active(29) As Integer


    ''' <summary>
    ''' Unlike the Obj00 arrays, Rt1_1 and Rt1_2 are single Integers, not arrays. One value serves
    ''' all 30 slots instead of one per slot.
    ''' </summary>
    Dim ch_Back1_0_0_Obj00_Rt1_1 As Integer = 0
    Dim ch_Back1_0_0_Obj00_Rt1_2 As Integer = 0
    ''' <summary>
    ''' Player shot table: parallel arrays that share one slot index, 0 to 299, so 300 shots.
    ''' Positions and the dr values are Double, while the step and counter values are Integer. A
    ''' bound change made to one array must be made to all of them. Otherwise a loop sized by one
    ''' array throws IndexOutOfRangeException on another.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Px(299) As Double
    ''' <summary>
    ''' Py is Double, like Px. Each of the two takes 300 × 8 = 2,400 bytes, 4,800 bytes for the
    ''' pair.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Py(299) As Double
    ''' <summary>
    ''' Dx is Integer while Px is Double. Px + Dx is computed as Double and loses nothing. A Double
    ''' stored back into an Integer element, though, is rounded half to even: 2.5 becomes 2 and 3.5
    ''' becomes 4.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Dx(299) As Integer
    ''' <summary>
    ''' Each shot has two step sets, Drt/Dr and Drt2/Dr2, with the same 300 slots. The Dr values are
    ''' Double and the Drt values Integer.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Dy(299) As Integer
    ''' <summary>
    ''' Drt takes 300 × 4 = 1,200 bytes and Dr takes 300 × 8 = 2,400. The second set, Drt2 and Dr2,
    ''' repeats those sizes, and all four keep the 0-to-299 index of the positions.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Drt(299) As Integer
    Dim ch_Jiki1_1_Shot1_1_Dr(299) As Double
    Dim ch_Jiki1_1_Shot1_1_Drt2(299) As Integer
    Dim ch_Jiki1_1_Shot1_1_Dr2(299) As Double
    ''' <summary>
    ''' Active, Acnt and Stf are Integer values per slot. A shot's data is spread over many arrays,
    ''' so it stays consistent only when every array is read and written with the same slot number.
    ''' Clearing Active at a slot leaves that slot's positions and steps holding their last values.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Active(299) As Integer
    Dim ch_Jiki1_1_Shot1_1_Acnt(299) As Integer
    Dim ch_Jiki1_1_Shot1_1_Stf(299) As Integer
    ''' <summary>
    ''' 300 rows of 65 entries each, 19,500 in all. The row count matches the 300 shot slots, and
    ''' the column count matches the 65 enemy slots.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Stb(299, 64) As Integer
    ''' <summary>
    ''' These two fields are single values that start at 1, not 0. Used as slot numbers they fall
    ''' inside the shot range 0 to 299, but nothing in the declaration keeps them within it.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_No As Integer = 1
    Dim ch_Jiki1_2_Shot1_1_No As Integer = 1
    ''' <summary>
    ''' Bounds in Visual Basic are upper indices, so this table holds 65 × 300 × 8 = 156,000
    ''' entries. As Integer that is 624,000 bytes per array, above the 85,000-byte threshold, so
    ''' each of these six arrays goes on the large object heap. The middle bound matches the 300
    ''' slots of the shot table.
    ''' </summary>
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Px(64, 299, 7) As Integer
    ''' <summary>
    ''' Py shares all three bounds with Px. The first index runs 0 to 64, the second 0 to 299 and
    ''' the third 0 to 7, giving eight entries for each pair of the first two indices.
    ''' </summary>
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Py(64, 299, 7) As Integer

    ''' <summary>
    ''' The six arrays of this table take 6 × 624,000 = 3,744,000 bytes in all, slightly more than
    ''' the 3,686,400 bytes of CanvasWork's pixels. Each is allocated again whenever a Form1 is
    ''' constructed.
    ''' </summary>
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Dx(64, 299, 7) As Integer
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Dy(64, 299, 7) As Integer


    ''' <summary>
    ''' Active and Sxyct use the same three bounds as the positions. Writing 0 to an Active entry
    ''' does not touch the matching Px, Py, Dx and Dy entries, which keep their previous values.
    ''' </summary>
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Active(64, 299, 7) As Integer
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Sxyct(64, 299, 7) As Integer


    ''' <summary>
    ''' Player explosion table: 129 slots (0 to 128), separate from the 65-slot enemy tables. Its
    ''' parallel arrays must keep the same bound.
    ''' </summary>
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_x(128) As Integer
    ''' <summary>
    ''' All ten arrays of this table, from x to active, have upper bound 128. That bound matches
    ''' ch_Jiki1_1_Bakuhatuen1_1_0_MAX below. x, y, dx and dy are Integer here, unlike the Double x
    ''' and y of the Teki bullet groups.
    ''' </summary>
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_y(128) As Integer
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_dx(128) As Integer

    Dim ch_Jiki1_1_Bakuhatuen1_1_0_dy(128) As Integer

    ''' <summary>
    ''' dr is the only Double in this table, taking 129 × 8 = 1,032 bytes. drt, declared next to it,
    ''' is Integer.
    ''' </summary>
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_dr(128) As Double


    Dim ch_Jiki1_1_Bakuhatuen1_1_0_drt(128) As Integer
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_acnt(128) As Integer

    ''' <summary>
    ''' bonbon and bonbon_cnt are separate Integer arrays with the same 129 slots. Their entries
    ''' belong together only through a shared index.
    ''' </summary>
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_bonbon(128) As Integer
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_bonbon_cnt(128) As Integer

    Dim ch_Jiki1_1_Bakuhatuen1_1_0_active(128) As Integer
    ''' <summary>
    ''' MAX holds 128, which is the upper bound of the arrays above, not their length of 129. A loop
    ''' written For i = 0 To MAX visits all 129 slots, while To MAX - 1 stops at 127. MAX is a
    ''' literal, not UBound of an array, so a new array bound needs MAX changed by hand.
    ''' </summary>
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_MAX As Integer = 128
    ''' <summary>
    ''' cnt has no initializer, so it starts at the Integer default of 0. It is a single value for
    ''' the whole table. The ch_Teki1_1 explosion table, by contrast, keeps one cnt entry per row.
    ''' </summary>
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_cnt As Integer
    ''' <summary>
    ''' Enemy table with 65 slots, 0 to 64. Every enemy explosion and bullet table below uses 64 as
    ''' its first bound too. Enlarging this table means enlarging that bound everywhere, or indexing
    ''' those tables by enemy slot throws IndexOutOfRangeException.
    ''' </summary>
    Dim ch_Teki1_1_Px(64) As Integer
    ''' <summary>
    ''' Py, Dx and Dy are Integer, like Px, so positions and steps in this table are whole numbers.
    ''' The ch_Teki1_1 bullet groups further down use Double for x and y.
    ''' </summary>
    Dim ch_Teki1_1_Py(64) As Integer
    Dim ch_Teki1_1_Dx(64) As Integer
    Dim ch_Teki1_1_Dy(64) As Integer

    ''' <summary>
    ''' Like every enemy array here, this is indexed by enemy slot 0 to 64 and must keep the bound
    ''' of ch_Teki1_1_Px.
    ''' </summary>
    Dim ch_Teki1_1_BonBon(64) As Integer
    ''' <summary>
    ''' BonBon_Cnt is a separate array from BonBon with the same 65 slots. The two agree only
    ''' through the shared index.
    ''' </summary>
    Dim ch_Teki1_1_BonBon_Cnt(64) As Integer

    ''' <summary>
    ''' Active, the Mrt and Mr arrays, Drt1_1, Dr1_1, and the Rt and Rot arrays are twenty-two
    ''' Integer arrays of 65 slots each. Each takes 65 × 4 = 260 bytes.
    ''' </summary>
    Dim ch_Teki1_1_Active(64) As Integer
    Dim ch_Teki1_1_Mrt1_1(64) As Integer
    Dim ch_Teki1_1_Mr1_1(64) As Integer
    Dim ch_Teki1_1_Mrt1_2(64) As Integer
    Dim ch_Teki1_1_Mr1_2(64) As Integer
    Dim ch_Teki1_1_Mrt1_3(64) As Integer
    Dim ch_Teki1_1_Mr1_3(64) As Integer
    Dim ch_Teki1_1_Drt1_1(64) As Integer
    ''' <summary>
    ''' Dr1_1 is Integer, while the dr arrays of the shot, explosion and bullet tables are Double. A
    ''' fractional value converted into it is rounded to a whole number, half to even.
    ''' </summary>
    Dim ch_Teki1_1_Dr1_1(64) As Integer
    Dim ch_Teki1_1_Rt1_1(64) As Integer
    Dim ch_Teki1_1_Rot1_1(64) As Integer
    Dim ch_Teki1_1_Rt1_2(64) As Integer
    Dim ch_Teki1_1_Rot1_2(64) As Integer
    Dim ch_Teki1_1_Rt1_3(64) As Integer
    Dim ch_Teki1_1_Rot1_3(64) As Integer
    Dim ch_Teki1_1_Rt1_4(64) As Integer
    ''' <summary>
    ''' Rt1_4 to Rt1_10 have no Rot partner, unlike Rt1_1 to Rt1_3, each of which is paired with a
    ''' Rot array.
    ''' </summary>
    Dim ch_Teki1_1_Rt1_5(64) As Integer
    Dim ch_Teki1_1_Rt1_6(64) As Integer
    Dim ch_Teki1_1_Rt1_7(64) As Integer
    Dim ch_Teki1_1_Rt1_8(64) As Integer
    Dim ch_Teki1_1_Rt1_9(64) As Integer
    Dim ch_Teki1_1_Rt1_10(64) As Integer
    ''' <summary>
    ''' The step fields for the enemy table. They share the enemy slot index with the position
    ''' arrays above.
    ''' </summary>
    Dim ch_Teki1_1_Sxyt1_1(64) As Integer
    ''' <summary>
    ''' Sx1_1, Sx1_2, Sy1_1 and Sy1_2 are four separate Integer arrays of 65 slots. Each slot
    ''' therefore keeps two independent x values and two independent y values.
    ''' </summary>
    Dim ch_Teki1_1_Sx1_1(64) As Integer
    Dim ch_Teki1_1_Sx1_2(64) As Integer
    Dim ch_Teki1_1_Sy1_1(64) As Integer
    Dim ch_Teki1_1_Sy1_2(64) As Integer
    ''' <summary>
    ''' BkfCt1_1 and BkfCnt1_1 are two separate arrays with close names. A write to one leaves the
    ''' other unchanged.
    ''' </summary>
    Dim ch_Teki1_1_BkfCt1_1(64) As Integer
    Dim ch_Teki1_1_BkfCnt1_1(64) As Integer

    ''' <summary>
    ''' Acnt1_1 and Acn1_1 are two distinct arrays with close names, and both compile in the same
    ''' places. An edit meant for one must use its exact name, or it silently changes the other.
    ''' </summary>
    Dim ch_Teki1_1_Acnt1_1(64) As Integer
    Dim ch_Teki1_1_Acn1_1(64) As Integer

    ''' <summary>
    ''' 65 × 65 = 4,225 entries per array, one row per enemy slot. ch_Teki1_1_Bakuhatuen1_1_0_cnt
    ''' keeps one value per row and must share the first bound.
    ''' </summary>
    Dim ch_Teki1_1_Bakuhatuen1_1_0_x(64, 64) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_y(64, 64) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_dx(64, 64) As Integer

    Dim ch_Teki1_1_Bakuhatuen1_1_0_dy(64, 64) As Integer

    ''' <summary>
    ''' dr is the only Double in this table, taking 4,225 × 8 = 33,800 bytes. Each Integer array
    ''' beside it takes 16,900 bytes.
    ''' </summary>
    Dim ch_Teki1_1_Bakuhatuen1_1_0_dr(64, 64) As Double

    Dim ch_Teki1_1_Bakuhatuen1_1_0_drt(64, 64) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_acnt(64, 64) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_bonbon(64, 64) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_bonbon_cnt(64, 64) As Integer

    Dim ch_Teki1_1_Bakuhatuen1_1_0_active(64, 64) As Integer
    ''' <summary>
    ''' cnt has one bound, so it keeps one Integer per row. Its UBound is 64, the first bound of the
    ''' explosion arrays above.
    ''' </summary>
    Dim ch_Teki1_1_Bakuhatuen1_1_0_cnt(64) As Integer


    ''' <summary>
    ''' From here on, each bullet group is a set of parallel arrays with the same two bounds. x, y
    ''' and dr are Double and the rest are Integer, plus one cnt entry per enemy row. The first
    ''' bound, 64, matches the enemy table. The second bound is 20 times the number after V, less
    ''' one: V1 has 20 slots per enemy (0 to 19), V2 has 40, V3 60, V4 80, V5 100, V6 120, V7 140
    ''' and V9 180. The V36, V18_108 and C_Ut_V2 groups differ from this rule.
    ''' </summary>
    Dim ch_Teki1_1_C_V1_Val0_0_0_x(64, 19) As Double
    ''' <summary>
    ''' A V1 group holds 65 × 20 = 1,300 entries per array. With x, y and dr as Double and eight
    ''' Integer arrays, one group takes 3 × 1,300 × 8 + 8 × 1,300 × 4 = 31,200 + 41,600 = 72,800
    ''' bytes, plus 260 for cnt.
    ''' </summary>
    Dim ch_Teki1_1_C_V1_Val0_0_0_y(64, 19) As Double
    ''' <summary>
    ''' dx and dy are Integer while x and y are Double. Adding a step to a position loses nothing,
    ''' but the step itself can only be a whole number.
    ''' </summary>
    Dim ch_Teki1_1_C_V1_Val0_0_0_dx(64, 19) As Integer
    Dim ch_Teki1_1_C_V1_Val0_0_0_dy(64, 19) As Integer
    Dim ch_Teki1_1_C_V1_Val0_0_0_dr(64, 19) As Double
    Dim ch_Teki1_1_C_V1_Val0_0_0_drt(64, 19) As Integer
    Dim ch_Teki1_1_C_V1_Val0_0_0_acnt(64, 19) As Integer
    Dim ch_Teki1_1_C_V1_Val0_0_0_stf(64, 19) As Integer
    Dim ch_Teki1_1_C_V1_Val0_0_0_bonbon(64, 19) As Integer
    Dim ch_Teki1_1_C_V1_Val0_0_0_bonbon_cnt(64, 19) As Integer
    ''' <summary>
    ''' active is Integer, not Boolean, so each slot can hold more than two states. Its starting
    ''' value is the default 0.
    ''' </summary>
    Dim ch_Teki1_1_C_V1_Val0_0_0_active(64, 19) As Integer
    ''' <summary>
    ''' One value per enemy row. Its single bound must follow the first bound of the group above it.
    ''' </summary>
    Dim ch_Teki1_1_C_V1_Val0_0_0_cnt(64) As Integer


    ''' <summary>
    ''' The V2 groups Val0, Val1 and Val2 share the bounds (64, 39), giving 2,600 entries per array.
    ''' One group takes 3 × 2,600 × 8 + 8 × 2,600 × 4 = 62,400 + 83,200 = 145,600 bytes, plus 260
    ''' for cnt.
    ''' </summary>
    Dim ch_Teki1_1_C_V2_Val0_0_0_x(64, 39) As Double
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
    ''' Val1 is its own storage, not a view of Val0. Writing entry (r, s) of Val1 leaves entry (r,
    ''' s) of Val0 unchanged, and each group has its own cnt row counts.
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
    ''' This V2 group has 80 slots per enemy (0 to 79), twice the 40 of every other V2 group. Code
    ''' that loops to 39 for V2 groups would leave slots 40 to 79 of this one untouched.
    ''' </summary>
    Dim ch_Teki1_1_C_Ut_V2_Val0_0_0_x(64, 79) As Double
    Dim ch_Teki1_1_C_Ut_V2_Val0_0_0_y(64, 79) As Double
    Dim ch_Teki1_1_C_Ut_V2_Val0_0_0_dx(64, 79) As Integer
    Dim ch_Teki1_1_C_Ut_V2_Val0_0_0_dy(64, 79) As Integer
    Dim ch_Teki1_1_C_Ut_V2_Val0_0_0_dr(64, 79) As Double
    Dim ch_Teki1_1_C_Ut_V2_Val0_0_0_drt(64, 79) As Integer

    Dim ch_Teki1_1_C_Ut_V2_Val0_0_0_acnt(64, 79) As Integer
    Dim ch_Teki1_1_C_Ut_V2_Val0_0_0_stf(64, 79) As Integer

    Dim ch_Teki1_1_C_Ut_V2_Val0_0_0_bonbon(64, 79) As Integer
    Dim ch_Teki1_1_C_Ut_V2_Val0_0_0_bonbon_cnt(64, 79) As Integer
    Dim ch_Teki1_1_C_Ut_V2_Val0_0_0_active(64, 79) As Integer
    ''' <summary>
    ''' cnt keeps the single bound 64 even though the slot bound here is 79. Only the first bound
    ''' ties it to the other arrays of the group.
    ''' </summary>
    Dim ch_Teki1_1_C_Ut_V2_Val0_0_0_cnt(64) As Integer


    ''' <summary>
    ''' V3 groups use (64, 59), giving 65 × 60 = 3,900 entries per array. Each Double array takes
    ''' 31,200 bytes, and one group takes 93,600 + 124,800 = 218,400 bytes.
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
    ''' The L and R groups come in pairs with equal bounds, as here with 60 slots each. Changing one
    ''' side alone makes the pair differ in size.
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

    ''' <summary>
    ''' C_R_V3 repeats C_L_V3 array for array. The two sides are separate storage, so an update
    ''' meant for both must be written to each side.
    ''' </summary>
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
    ''' V4 groups use (64, 79), and 4 × 20 − 1 = 79 follows the slot rule. Only L and R variants are
    ''' declared for V4, while V3 and V5 also have an unsided C_ group.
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
    ''' C_R_V4 matches C_L_V4 in every array name suffix and in both bounds.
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
    ''' V5 groups use (64, 99), giving 6,500 entries per array. Each Double array takes 52,000 bytes
    ''' and each Integer array 26,000, so one group takes 156,000 + 208,000 = 364,000 bytes.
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
    ''' C_V5, C_L_V5 and C_R_V5 together take 3 × 364,000 = 1,092,000 bytes, not counting their cnt
    ''' arrays.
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
    ''' The Arm groups follow the same layout, with first bound 64. Arm_L_V3 and Arm_R_V3 each come
    ''' as Val0 and Val1, so four 60-slot groups are declared in this run.
    ''' </summary>
    Dim ch_Teki1_1_Arm_L_V3_Val0_0_0_x(64, 59) As Double
    Dim ch_Teki1_1_Arm_L_V3_Val0_0_0_y(64, 59) As Double
    Dim ch_Teki1_1_Arm_L_V3_Val0_0_0_dx(64, 59) As Integer
    Dim ch_Teki1_1_Arm_L_V3_Val0_0_0_dy(64, 59) As Integer
    Dim ch_Teki1_1_Arm_L_V3_Val0_0_0_dr(64, 59) As Double
    Dim ch_Teki1_1_Arm_L_V3_Val0_0_0_drt(64, 59) As Integer

    Dim ch_Teki1_1_Arm_L_V3_Val0_0_0_acnt(64, 59) As Integer
    Dim ch_Teki1_1_Arm_L_V3_Val0_0_0_stf(64, 59) As Integer

    Dim ch_Teki1_1_Arm_L_V3_Val0_0_0_bonbon(64, 59) As Integer
    Dim ch_Teki1_1_Arm_L_V3_Val0_0_0_bonbon_cnt(64, 59) As Integer
    Dim ch_Teki1_1_Arm_L_V3_Val0_0_0_active(64, 59) As Integer
    Dim ch_Teki1_1_Arm_L_V3_Val0_0_0_cnt(64) As Integer

    ''' <summary>
    ''' Val1 of Arm_L_V3 is its own set of arrays. Its cnt is a separate per-row value from Val0's
    ''' cnt, and the two can differ for the same row.
    ''' </summary>
    Dim ch_Teki1_1_Arm_L_V3_Val1_0_0_x(64, 59) As Double
    Dim ch_Teki1_1_Arm_L_V3_Val1_0_0_y(64, 59) As Double
    Dim ch_Teki1_1_Arm_L_V3_Val1_0_0_dx(64, 59) As Integer
    Dim ch_Teki1_1_Arm_L_V3_Val1_0_0_dy(64, 59) As Integer
    Dim ch_Teki1_1_Arm_L_V3_Val1_0_0_dr(64, 59) As Double
    Dim ch_Teki1_1_Arm_L_V3_Val1_0_0_drt(64, 59) As Integer

    Dim ch_Teki1_1_Arm_L_V3_Val1_0_0_acnt(64, 59) As Integer
    Dim ch_Teki1_1_Arm_L_V3_Val1_0_0_stf(64, 59) As Integer

    Dim ch_Teki1_1_Arm_L_V3_Val1_0_0_bonbon(64, 59) As Integer
    Dim ch_Teki1_1_Arm_L_V3_Val1_0_0_bonbon_cnt(64, 59) As Integer
    Dim ch_Teki1_1_Arm_L_V3_Val1_0_0_active(64, 59) As Integer
    Dim ch_Teki1_1_Arm_L_V3_Val1_0_0_cnt(64) As Integer

    ''' <summary>
    ''' Arm_R_V3_Val0 has the bounds of Arm_L_V3_Val0, (64, 59). The same holds for the two Val1
    ''' groups.
    ''' </summary>
    Dim ch_Teki1_1_Arm_R_V3_Val0_0_0_x(64, 59) As Double
    Dim ch_Teki1_1_Arm_R_V3_Val0_0_0_y(64, 59) As Double
    Dim ch_Teki1_1_Arm_R_V3_Val0_0_0_dx(64, 59) As Integer
    Dim ch_Teki1_1_Arm_R_V3_Val0_0_0_dy(64, 59) As Integer
    Dim ch_Teki1_1_Arm_R_V3_Val0_0_0_dr(64, 59) As Double
    Dim ch_Teki1_1_Arm_R_V3_Val0_0_0_drt(64, 59) As Integer

    Dim ch_Teki1_1_Arm_R_V3_Val0_0_0_acnt(64, 59) As Integer
    Dim ch_Teki1_1_Arm_R_V3_Val0_0_0_stf(64, 59) As Integer

    Dim ch_Teki1_1_Arm_R_V3_Val0_0_0_bonbon(64, 59) As Integer
    Dim ch_Teki1_1_Arm_R_V3_Val0_0_0_bonbon_cnt(64, 59) As Integer
    Dim ch_Teki1_1_Arm_R_V3_Val0_0_0_active(64, 59) As Integer
    Dim ch_Teki1_1_Arm_R_V3_Val0_0_0_cnt(64) As Integer

    Dim ch_Teki1_1_Arm_R_V3_Val1_0_0_x(64, 59) As Double
    Dim ch_Teki1_1_Arm_R_V3_Val1_0_0_y(64, 59) As Double
    Dim ch_Teki1_1_Arm_R_V3_Val1_0_0_dx(64, 59) As Integer
    Dim ch_Teki1_1_Arm_R_V3_Val1_0_0_dy(64, 59) As Integer
    Dim ch_Teki1_1_Arm_R_V3_Val1_0_0_dr(64, 59) As Double
    Dim ch_Teki1_1_Arm_R_V3_Val1_0_0_drt(64, 59) As Integer

    Dim ch_Teki1_1_Arm_R_V3_Val1_0_0_acnt(64, 59) As Integer
    Dim ch_Teki1_1_Arm_R_V3_Val1_0_0_stf(64, 59) As Integer

    Dim ch_Teki1_1_Arm_R_V3_Val1_0_0_bonbon(64, 59) As Integer
    Dim ch_Teki1_1_Arm_R_V3_Val1_0_0_bonbon_cnt(64, 59) As Integer
    Dim ch_Teki1_1_Arm_R_V3_Val1_0_0_active(64, 59) As Integer
    Dim ch_Teki1_1_Arm_R_V3_Val1_0_0_cnt(64) As Integer


    ''' <summary>
    ''' The Arm V5 groups come as one Val per side, Val0 only, unlike Arm V3, which has Val0 and
    ''' Val1.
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
    ''' Arm V7 groups use (64, 139), giving 9,100 entries per array. Each Double array takes 72,800
    ''' bytes and each Integer array 36,400. None of them reaches the 85,000-byte threshold, unlike
    ''' the Double arrays of the V9 groups.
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

    ''' <summary>
    ''' Arm_R_V7 matches Arm_L_V7 in every array and bound. Together the pair takes 2 × (218,400 +
    ''' 291,200) = 1,019,200 bytes.
    ''' </summary>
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
    ''' The Hou groups all use the V1 bounds (64, 19). There is one C group, and two Val groups on
    ''' each of L and R, so five groups at 72,800 bytes each, 364,000 bytes plus cnt arrays.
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


    ''' <summary>
    ''' Hou_L_V1 Val0 and Val1 share their bounds but not their storage. The same holds for the R
    ''' side further down.
    ''' </summary>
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
    ''' The Setuno V1 groups come as Val0, Val1 and Val2 on each of L and R. That makes six groups
    ''' of 20 slots, 6 × 72,800 = 436,800 bytes.
    ''' </summary>
    Dim ch_Teki1_1_Setuno_L_V1_Val0_0_0_x(64, 19) As Double
    Dim ch_Teki1_1_Setuno_L_V1_Val0_0_0_y(64, 19) As Double
    Dim ch_Teki1_1_Setuno_L_V1_Val0_0_0_dx(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_L_V1_Val0_0_0_dy(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_L_V1_Val0_0_0_dr(64, 19) As Double
    Dim ch_Teki1_1_Setuno_L_V1_Val0_0_0_drt(64, 19) As Integer

    Dim ch_Teki1_1_Setuno_L_V1_Val0_0_0_acnt(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_L_V1_Val0_0_0_stf(64, 19) As Integer

    Dim ch_Teki1_1_Setuno_L_V1_Val0_0_0_bonbon(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_L_V1_Val0_0_0_bonbon_cnt(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_L_V1_Val0_0_0_active(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_L_V1_Val0_0_0_cnt(64) As Integer

    Dim ch_Teki1_1_Setuno_L_V1_Val1_0_0_x(64, 19) As Double
    Dim ch_Teki1_1_Setuno_L_V1_Val1_0_0_y(64, 19) As Double
    Dim ch_Teki1_1_Setuno_L_V1_Val1_0_0_dx(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_L_V1_Val1_0_0_dy(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_L_V1_Val1_0_0_dr(64, 19) As Double
    Dim ch_Teki1_1_Setuno_L_V1_Val1_0_0_drt(64, 19) As Integer

    Dim ch_Teki1_1_Setuno_L_V1_Val1_0_0_acnt(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_L_V1_Val1_0_0_stf(64, 19) As Integer

    Dim ch_Teki1_1_Setuno_L_V1_Val1_0_0_bonbon(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_L_V1_Val1_0_0_bonbon_cnt(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_L_V1_Val1_0_0_active(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_L_V1_Val1_0_0_cnt(64) As Integer


    Dim ch_Teki1_1_Setuno_L_V1_Val2_0_0_x(64, 19) As Double
    Dim ch_Teki1_1_Setuno_L_V1_Val2_0_0_y(64, 19) As Double
    Dim ch_Teki1_1_Setuno_L_V1_Val2_0_0_dx(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_L_V1_Val2_0_0_dy(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_L_V1_Val2_0_0_dr(64, 19) As Double
    Dim ch_Teki1_1_Setuno_L_V1_Val2_0_0_drt(64, 19) As Integer

    Dim ch_Teki1_1_Setuno_L_V1_Val2_0_0_acnt(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_L_V1_Val2_0_0_stf(64, 19) As Integer

    Dim ch_Teki1_1_Setuno_L_V1_Val2_0_0_bonbon(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_L_V1_Val2_0_0_bonbon_cnt(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_L_V1_Val2_0_0_active(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_L_V1_Val2_0_0_cnt(64) As Integer


    Dim ch_Teki1_1_Setuno_R_V1_Val0_0_0_x(64, 19) As Double
    Dim ch_Teki1_1_Setuno_R_V1_Val0_0_0_y(64, 19) As Double
    Dim ch_Teki1_1_Setuno_R_V1_Val0_0_0_dx(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_R_V1_Val0_0_0_dy(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_R_V1_Val0_0_0_dr(64, 19) As Double
    Dim ch_Teki1_1_Setuno_R_V1_Val0_0_0_drt(64, 19) As Integer

    Dim ch_Teki1_1_Setuno_R_V1_Val0_0_0_acnt(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_R_V1_Val0_0_0_stf(64, 19) As Integer

    Dim ch_Teki1_1_Setuno_R_V1_Val0_0_0_bonbon(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_R_V1_Val0_0_0_bonbon_cnt(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_R_V1_Val0_0_0_active(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_R_V1_Val0_0_0_cnt(64) As Integer


    Dim ch_Teki1_1_Setuno_R_V1_Val1_0_0_x(64, 19) As Double
    Dim ch_Teki1_1_Setuno_R_V1_Val1_0_0_y(64, 19) As Double
    Dim ch_Teki1_1_Setuno_R_V1_Val1_0_0_dx(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_R_V1_Val1_0_0_dy(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_R_V1_Val1_0_0_dr(64, 19) As Double
    Dim ch_Teki1_1_Setuno_R_V1_Val1_0_0_drt(64, 19) As Integer

    Dim ch_Teki1_1_Setuno_R_V1_Val1_0_0_acnt(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_R_V1_Val1_0_0_stf(64, 19) As Integer

    Dim ch_Teki1_1_Setuno_R_V1_Val1_0_0_bonbon(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_R_V1_Val1_0_0_bonbon_cnt(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_R_V1_Val1_0_0_active(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_R_V1_Val1_0_0_cnt(64) As Integer

    Dim ch_Teki1_1_Setuno_R_V1_Val2_0_0_x(64, 19) As Double
    Dim ch_Teki1_1_Setuno_R_V1_Val2_0_0_y(64, 19) As Double
    Dim ch_Teki1_1_Setuno_R_V1_Val2_0_0_dx(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_R_V1_Val2_0_0_dy(64, 19) As Integer

    Dim ch_Teki1_1_Setuno_R_V1_Val2_0_0_dr(64, 19) As Double
    Dim ch_Teki1_1_Setuno_R_V1_Val2_0_0_drt(64, 19) As Integer

    Dim ch_Teki1_1_Setuno_R_V1_Val2_0_0_acnt(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_R_V1_Val2_0_0_stf(64, 19) As Integer

    Dim ch_Teki1_1_Setuno_R_V1_Val2_0_0_bonbon(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_R_V1_Val2_0_0_bonbon_cnt(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_R_V1_Val2_0_0_active(64, 19) As Integer
    Dim ch_Teki1_1_Setuno_R_V1_Val2_0_0_cnt(64) As Integer


    ''' <summary>
    ''' Setuno V3 has one group per side, each with 60 slots per row.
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
    ''' Setuno V6 groups use (64, 119), giving 7,800 entries per array, so each Double array takes
    ''' 62,400 bytes. V6 bounds appear only in the two Setuno V6 groups.
    ''' </summary>
    Dim ch_Teki1_1_Setuno_L_V6_Val0_0_0_x(64, 119) As Double
    Dim ch_Teki1_1_Setuno_L_V6_Val0_0_0_y(64, 119) As Double
    Dim ch_Teki1_1_Setuno_L_V6_Val0_0_0_dx(64, 119) As Integer
    Dim ch_Teki1_1_Setuno_L_V6_Val0_0_0_dy(64, 119) As Integer

    Dim ch_Teki1_1_Setuno_L_V6_Val0_0_0_dr(64, 119) As Double
    Dim ch_Teki1_1_Setuno_L_V6_Val0_0_0_drt(64, 119) As Integer

    Dim ch_Teki1_1_Setuno_L_V6_Val0_0_0_acnt(64, 119) As Integer
    Dim ch_Teki1_1_Setuno_L_V6_Val0_0_0_stf(64, 119) As Integer

    Dim ch_Teki1_1_Setuno_L_V6_Val0_0_0_bonbon(64, 119) As Integer
    Dim ch_Teki1_1_Setuno_L_V6_Val0_0_0_bonbon_cnt(64, 119) As Integer
    Dim ch_Teki1_1_Setuno_L_V6_Val0_0_0_active(64, 119) As Integer
    Dim ch_Teki1_1_Setuno_L_V6_Val0_0_0_cnt(64) As Integer


    Dim ch_Teki1_1_Setuno_R_V6_Val0_0_0_x(64, 119) As Double
    Dim ch_Teki1_1_Setuno_R_V6_Val0_0_0_y(64, 119) As Double
    Dim ch_Teki1_1_Setuno_R_V6_Val0_0_0_dx(64, 119) As Integer
    Dim ch_Teki1_1_Setuno_R_V6_Val0_0_0_dy(64, 119) As Integer

    Dim ch_Teki1_1_Setuno_R_V6_Val0_0_0_dr(64, 119) As Double
    Dim ch_Teki1_1_Setuno_R_V6_Val0_0_0_drt(64, 119) As Integer

    Dim ch_Teki1_1_Setuno_R_V6_Val0_0_0_acnt(64, 119) As Integer
    Dim ch_Teki1_1_Setuno_R_V6_Val0_0_0_stf(64, 119) As Integer

    Dim ch_Teki1_1_Setuno_R_V6_Val0_0_0_bonbon(64, 119) As Integer
    Dim ch_Teki1_1_Setuno_R_V6_Val0_0_0_bonbon_cnt(64, 119) As Integer
    Dim ch_Teki1_1_Setuno_R_V6_Val0_0_0_active(64, 119) As Integer
    Dim ch_Teki1_1_Setuno_R_V6_Val0_0_0_cnt(64) As Integer

    ''' <summary>
    ''' The Setuno V7 groups use (64, 139), the same bounds as the Arm V7 and BW V7 groups.
    ''' </summary>
    Dim ch_Teki1_1_Setuno_L_V7_Val0_0_0_x(64, 139) As Double
    Dim ch_Teki1_1_Setuno_L_V7_Val0_0_0_y(64, 139) As Double
    Dim ch_Teki1_1_Setuno_L_V7_Val0_0_0_dx(64, 139) As Integer
    Dim ch_Teki1_1_Setuno_L_V7_Val0_0_0_dy(64, 139) As Integer

    Dim ch_Teki1_1_Setuno_L_V7_Val0_0_0_dr(64, 139) As Double
    Dim ch_Teki1_1_Setuno_L_V7_Val0_0_0_drt(64, 139) As Integer

    Dim ch_Teki1_1_Setuno_L_V7_Val0_0_0_acnt(64, 139) As Integer
    Dim ch_Teki1_1_Setuno_L_V7_Val0_0_0_stf(64, 139) As Integer

    Dim ch_Teki1_1_Setuno_L_V7_Val0_0_0_bonbon(64, 139) As Integer
    Dim ch_Teki1_1_Setuno_L_V7_Val0_0_0_bonbon_cnt(64, 139) As Integer
    Dim ch_Teki1_1_Setuno_L_V7_Val0_0_0_active(64, 139) As Integer
    Dim ch_Teki1_1_Setuno_L_V7_Val0_0_0_cnt(64) As Integer


    Dim ch_Teki1_1_Setuno_R_V7_Val0_0_0_x(64, 139) As Double
    Dim ch_Teki1_1_Setuno_R_V7_Val0_0_0_y(64, 139) As Double
    Dim ch_Teki1_1_Setuno_R_V7_Val0_0_0_dx(64, 139) As Integer
    Dim ch_Teki1_1_Setuno_R_V7_Val0_0_0_dy(64, 139) As Integer

    Dim ch_Teki1_1_Setuno_R_V7_Val0_0_0_dr(64, 139) As Double
    Dim ch_Teki1_1_Setuno_R_V7_Val0_0_0_drt(64, 139) As Integer

    Dim ch_Teki1_1_Setuno_R_V7_Val0_0_0_acnt(64, 139) As Integer
    Dim ch_Teki1_1_Setuno_R_V7_Val0_0_0_stf(64, 139) As Integer

    Dim ch_Teki1_1_Setuno_R_V7_Val0_0_0_bonbon(64, 139) As Integer
    Dim ch_Teki1_1_Setuno_R_V7_Val0_0_0_bonbon_cnt(64, 139) As Integer
    Dim ch_Teki1_1_Setuno_R_V7_Val0_0_0_active(64, 139) As Integer
    Dim ch_Teki1_1_Setuno_R_V7_Val0_0_0_cnt(64) As Integer

    ''' <summary>
    ''' 36 slots per enemy (0 to 35). Unlike the other bullet groups, the two V36 groups have no stf
    ''' array. Code copied from another group must drop its stf lines here.
    ''' </summary>
    Dim ch_Teki1_1_V36_Val0_0_0_x(64, 35) As Double
    ''' <summary>
    ''' With no stf array, a V36 group has x, y and dr as Double and seven Integer arrays. It takes
    ''' 3 × 2,340 × 8 + 7 × 2,340 × 4 = 56,160 + 65,520 = 121,680 bytes, plus 260 for cnt.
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
    ''' Same bounds as the V36 group above and, like it, no stf array.
    ''' </summary>
    Dim ch_Teki1_1_V36_Val0_0_1_x(64, 35) As Double
    ''' <summary>
    ''' This group's name differs from the one above only in its final digit, Val0_0_1 against
    ''' Val0_0_0. The two are separate storage with identical bounds.
    ''' </summary>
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
    ''' 108 slots per enemy (0 to 107), so 65 × 108 = 7,020 entries per array. The five V18_108
    ''' groups share these bounds.
    ''' </summary>
    Dim ch_Teki1_1_V18_108_En_C_Val0_0_0_x(64, 107) As Double
    ''' <summary>
    ''' Each Double array here takes 7,020 × 8 = 56,160 bytes and each Integer array 28,080. One
    ''' V18_108 group therefore takes 168,480 + 224,640 = 393,120 bytes, plus cnt.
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


    ''' <summary>
    ''' En_L comes as Val0 and Val1, as En_R does, while En_C has Val0 only. All of them keep the
    ''' 108-slot bound.
    ''' </summary>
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


    Dim ch_Teki1_1_V18_108_En_L_Val1_0_0_x(64, 107) As Double
    Dim ch_Teki1_1_V18_108_En_L_Val1_0_0_y(64, 107) As Double
    Dim ch_Teki1_1_V18_108_En_L_Val1_0_0_dx(64, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_L_Val1_0_0_dy(64, 107) As Integer

    Dim ch_Teki1_1_V18_108_En_L_Val1_0_0_dr(64, 107) As Double
    Dim ch_Teki1_1_V18_108_En_L_Val1_0_0_drt(64, 107) As Integer

    Dim ch_Teki1_1_V18_108_En_L_Val1_0_0_acnt(64, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_L_Val1_0_0_stf(64, 107) As Integer

    Dim ch_Teki1_1_V18_108_En_L_Val1_0_0_bonbon(64, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_L_Val1_0_0_bonbon_cnt(64, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_L_Val1_0_0_active(64, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_L_Val1_0_0_cnt(64) As Integer


    ''' <summary>
    ''' The En_R groups mirror the En_L groups in bounds and in having both Val0 and Val1.
    ''' </summary>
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


    Dim ch_Teki1_1_V18_108_En_R_Val1_0_0_x(64, 107) As Double
    Dim ch_Teki1_1_V18_108_En_R_Val1_0_0_y(64, 107) As Double
    Dim ch_Teki1_1_V18_108_En_R_Val1_0_0_dx(64, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_R_Val1_0_0_dy(64, 107) As Integer

    Dim ch_Teki1_1_V18_108_En_R_Val1_0_0_dr(64, 107) As Double
    Dim ch_Teki1_1_V18_108_En_R_Val1_0_0_drt(64, 107) As Integer

    Dim ch_Teki1_1_V18_108_En_R_Val1_0_0_acnt(64, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_R_Val1_0_0_stf(64, 107) As Integer

    Dim ch_Teki1_1_V18_108_En_R_Val1_0_0_bonbon(64, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_R_Val1_0_0_bonbon_cnt(64, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_R_Val1_0_0_active(64, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_R_Val1_0_0_cnt(64) As Integer


    ''' <summary>
    ''' The YW_V2 groups, Val0 to Val2, use the 40-slot V2 bounds (64, 39), the same as C_V2.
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
    ''' YW_BW_V2 runs from Val0 to Val6, seven groups of (64, 39). Together they take 7 × 145,600 =
    ''' 1,019,200 bytes, plus their cnt arrays.
    ''' </summary>
    Dim ch_Teki1_1_YW_BW_V2_Val0_0_0_x(64, 39) As Double
    Dim ch_Teki1_1_YW_BW_V2_Val0_0_0_y(64, 39) As Double
    Dim ch_Teki1_1_YW_BW_V2_Val0_0_0_dx(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val0_0_0_dy(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val0_0_0_dr(64, 39) As Double
    Dim ch_Teki1_1_YW_BW_V2_Val0_0_0_drt(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val0_0_0_acnt(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val0_0_0_stf(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val0_0_0_bonbon(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val0_0_0_bonbon_cnt(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val0_0_0_active(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val0_0_0_cnt(64) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val1_0_0_x(64, 39) As Double
    Dim ch_Teki1_1_YW_BW_V2_Val1_0_0_y(64, 39) As Double
    Dim ch_Teki1_1_YW_BW_V2_Val1_0_0_dx(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val1_0_0_dy(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val1_0_0_dr(64, 39) As Double
    Dim ch_Teki1_1_YW_BW_V2_Val1_0_0_drt(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val1_0_0_acnt(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val1_0_0_stf(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val1_0_0_bonbon(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val1_0_0_bonbon_cnt(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val1_0_0_active(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val1_0_0_cnt(64) As Integer


    Dim ch_Teki1_1_YW_BW_V2_Val2_0_0_x(64, 39) As Double
    Dim ch_Teki1_1_YW_BW_V2_Val2_0_0_y(64, 39) As Double
    Dim ch_Teki1_1_YW_BW_V2_Val2_0_0_dx(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val2_0_0_dy(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val2_0_0_dr(64, 39) As Double
    Dim ch_Teki1_1_YW_BW_V2_Val2_0_0_drt(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val2_0_0_acnt(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val2_0_0_stf(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val2_0_0_bonbon(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val2_0_0_bonbon_cnt(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val2_0_0_active(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val2_0_0_cnt(64) As Integer


    Dim ch_Teki1_1_YW_BW_V2_Val3_0_0_x(64, 39) As Double
    Dim ch_Teki1_1_YW_BW_V2_Val3_0_0_y(64, 39) As Double
    Dim ch_Teki1_1_YW_BW_V2_Val3_0_0_dx(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val3_0_0_dy(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val3_0_0_dr(64, 39) As Double
    Dim ch_Teki1_1_YW_BW_V2_Val3_0_0_drt(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val3_0_0_acnt(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val3_0_0_stf(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val3_0_0_bonbon(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val3_0_0_bonbon_cnt(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val3_0_0_active(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val3_0_0_cnt(64) As Integer


    Dim ch_Teki1_1_YW_BW_V2_Val4_0_0_x(64, 39) As Double
    Dim ch_Teki1_1_YW_BW_V2_Val4_0_0_y(64, 39) As Double
    Dim ch_Teki1_1_YW_BW_V2_Val4_0_0_dx(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val4_0_0_dy(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val4_0_0_dr(64, 39) As Double
    Dim ch_Teki1_1_YW_BW_V2_Val4_0_0_drt(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val4_0_0_acnt(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val4_0_0_stf(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val4_0_0_bonbon(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val4_0_0_bonbon_cnt(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val4_0_0_active(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val4_0_0_cnt(64) As Integer


    Dim ch_Teki1_1_YW_BW_V2_Val5_0_0_x(64, 39) As Double
    Dim ch_Teki1_1_YW_BW_V2_Val5_0_0_y(64, 39) As Double
    Dim ch_Teki1_1_YW_BW_V2_Val5_0_0_dx(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val5_0_0_dy(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val5_0_0_dr(64, 39) As Double
    Dim ch_Teki1_1_YW_BW_V2_Val5_0_0_drt(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val5_0_0_acnt(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val5_0_0_stf(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val5_0_0_bonbon(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val5_0_0_bonbon_cnt(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val5_0_0_active(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val5_0_0_cnt(64) As Integer


    Dim ch_Teki1_1_YW_BW_V2_Val6_0_0_x(64, 39) As Double
    Dim ch_Teki1_1_YW_BW_V2_Val6_0_0_y(64, 39) As Double
    Dim ch_Teki1_1_YW_BW_V2_Val6_0_0_dx(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val6_0_0_dy(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val6_0_0_dr(64, 39) As Double
    Dim ch_Teki1_1_YW_BW_V2_Val6_0_0_drt(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val6_0_0_acnt(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val6_0_0_stf(64, 39) As Integer

    Dim ch_Teki1_1_YW_BW_V2_Val6_0_0_bonbon(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val6_0_0_bonbon_cnt(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val6_0_0_active(64, 39) As Integer
    Dim ch_Teki1_1_YW_BW_V2_Val6_0_0_cnt(64) As Integer


    ''' <summary>
    ''' BW_Setuno_V2 has Val0 to Val2, with the same 40-slot bounds as the other V2 groups.
    ''' </summary>
    Dim ch_Teki1_1_BW_Setuno_V2_Val0_0_0_x(64, 39) As Double
    Dim ch_Teki1_1_BW_Setuno_V2_Val0_0_0_y(64, 39) As Double
    Dim ch_Teki1_1_BW_Setuno_V2_Val0_0_0_dx(64, 39) As Integer
    Dim ch_Teki1_1_BW_Setuno_V2_Val0_0_0_dy(64, 39) As Integer

    Dim ch_Teki1_1_BW_Setuno_V2_Val0_0_0_dr(64, 39) As Double
    Dim ch_Teki1_1_BW_Setuno_V2_Val0_0_0_drt(64, 39) As Integer

    Dim ch_Teki1_1_BW_Setuno_V2_Val0_0_0_acnt(64, 39) As Integer

    Dim ch_Teki1_1_BW_Setuno_V2_Val0_0_0_stf(64, 39) As Integer

    Dim ch_Teki1_1_BW_Setuno_V2_Val0_0_0_bonbon(64, 39) As Integer
    Dim ch_Teki1_1_BW_Setuno_V2_Val0_0_0_bonbon_cnt(64, 39) As Integer
    Dim ch_Teki1_1_BW_Setuno_V2_Val0_0_0_active(64, 39) As Integer
    Dim ch_Teki1_1_BW_Setuno_V2_Val0_0_0_cnt(64) As Integer


    Dim ch_Teki1_1_BW_Setuno_V2_Val1_0_0_x(64, 39) As Double
    Dim ch_Teki1_1_BW_Setuno_V2_Val1_0_0_y(64, 39) As Double
    Dim ch_Teki1_1_BW_Setuno_V2_Val1_0_0_dx(64, 39) As Integer
    Dim ch_Teki1_1_BW_Setuno_V2_Val1_0_0_dy(64, 39) As Integer

    Dim ch_Teki1_1_BW_Setuno_V2_Val1_0_0_dr(64, 39) As Double
    Dim ch_Teki1_1_BW_Setuno_V2_Val1_0_0_drt(64, 39) As Integer

    Dim ch_Teki1_1_BW_Setuno_V2_Val1_0_0_acnt(64, 39) As Integer

    Dim ch_Teki1_1_BW_Setuno_V2_Val1_0_0_stf(64, 39) As Integer

    Dim ch_Teki1_1_BW_Setuno_V2_Val1_0_0_bonbon(64, 39) As Integer
    Dim ch_Teki1_1_BW_Setuno_V2_Val1_0_0_bonbon_cnt(64, 39) As Integer
    Dim ch_Teki1_1_BW_Setuno_V2_Val1_0_0_active(64, 39) As Integer
    Dim ch_Teki1_1_BW_Setuno_V2_Val1_0_0_cnt(64) As Integer


    Dim ch_Teki1_1_BW_Setuno_V2_Val2_0_0_x(64, 39) As Double
    Dim ch_Teki1_1_BW_Setuno_V2_Val2_0_0_y(64, 39) As Double
    Dim ch_Teki1_1_BW_Setuno_V2_Val2_0_0_dx(64, 39) As Integer
    Dim ch_Teki1_1_BW_Setuno_V2_Val2_0_0_dy(64, 39) As Integer

    Dim ch_Teki1_1_BW_Setuno_V2_Val2_0_0_dr(64, 39) As Double
    Dim ch_Teki1_1_BW_Setuno_V2_Val2_0_0_drt(64, 39) As Integer

    Dim ch_Teki1_1_BW_Setuno_V2_Val2_0_0_acnt(64, 39) As Integer

    Dim ch_Teki1_1_BW_Setuno_V2_Val2_0_0_stf(64, 39) As Integer

    Dim ch_Teki1_1_BW_Setuno_V2_Val2_0_0_bonbon(64, 39) As Integer
    Dim ch_Teki1_1_BW_Setuno_V2_Val2_0_0_bonbon_cnt(64, 39) As Integer

    Dim ch_Teki1_1_BW_Setuno_V2_Val2_0_0_active(64, 39) As Integer
    Dim ch_Teki1_1_BW_Setuno_V2_Val2_0_0_cnt(64) As Integer


    ''' <summary>
    ''' BW_V2 is the longest run, Val0 to Val8: nine groups of (64, 39), taking 9 × 145,600 =
    ''' 1,310,400 bytes.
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


    Dim ch_Teki1_1_BW_V2_Val3_0_0_x(64, 39) As Double
    Dim ch_Teki1_1_BW_V2_Val3_0_0_y(64, 39) As Double
    Dim ch_Teki1_1_BW_V2_Val3_0_0_dx(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val3_0_0_dy(64, 39) As Integer

    Dim ch_Teki1_1_BW_V2_Val3_0_0_dr(64, 39) As Double
    Dim ch_Teki1_1_BW_V2_Val3_0_0_drt(64, 39) As Integer

    Dim ch_Teki1_1_BW_V2_Val3_0_0_acnt(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val3_0_0_stf(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val3_0_0_bonbon(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val3_0_0_bonbon_cnt(64, 39) As Integer

    Dim ch_Teki1_1_BW_V2_Val3_0_0_active(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val3_0_0_cnt(64) As Integer


    Dim ch_Teki1_1_BW_V2_Val4_0_0_x(64, 39) As Double
    Dim ch_Teki1_1_BW_V2_Val4_0_0_y(64, 39) As Double
    Dim ch_Teki1_1_BW_V2_Val4_0_0_dx(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val4_0_0_dy(64, 39) As Integer

    Dim ch_Teki1_1_BW_V2_Val4_0_0_dr(64, 39) As Double
    Dim ch_Teki1_1_BW_V2_Val4_0_0_drt(64, 39) As Integer

    Dim ch_Teki1_1_BW_V2_Val4_0_0_acnt(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val4_0_0_stf(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val4_0_0_bonbon(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val4_0_0_bonbon_cnt(64, 39) As Integer

    Dim ch_Teki1_1_BW_V2_Val4_0_0_active(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val4_0_0_cnt(64) As Integer


    Dim ch_Teki1_1_BW_V2_Val5_0_0_x(64, 39) As Double
    Dim ch_Teki1_1_BW_V2_Val5_0_0_y(64, 39) As Double
    Dim ch_Teki1_1_BW_V2_Val5_0_0_dx(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val5_0_0_dy(64, 39) As Integer

    Dim ch_Teki1_1_BW_V2_Val5_0_0_dr(64, 39) As Double
    Dim ch_Teki1_1_BW_V2_Val5_0_0_drt(64, 39) As Integer

    Dim ch_Teki1_1_BW_V2_Val5_0_0_acnt(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val5_0_0_stf(64, 39) As Integer

    Dim ch_Teki1_1_BW_V2_Val5_0_0_bonbon(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val5_0_0_bonbon_cnt(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val5_0_0_active(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val5_0_0_cnt(64) As Integer


    Dim ch_Teki1_1_BW_V2_Val6_0_0_x(64, 39) As Double
    Dim ch_Teki1_1_BW_V2_Val6_0_0_y(64, 39) As Double
    Dim ch_Teki1_1_BW_V2_Val6_0_0_dx(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val6_0_0_dy(64, 39) As Integer

    Dim ch_Teki1_1_BW_V2_Val6_0_0_dr(64, 39) As Double
    Dim ch_Teki1_1_BW_V2_Val6_0_0_drt(64, 39) As Integer

    Dim ch_Teki1_1_BW_V2_Val6_0_0_acnt(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val6_0_0_stf(64, 39) As Integer

    Dim ch_Teki1_1_BW_V2_Val6_0_0_bonbon(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val6_0_0_bonbon_cnt(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val6_0_0_active(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val6_0_0_cnt(64) As Integer


    Dim ch_Teki1_1_BW_V2_Val7_0_0_x(64, 39) As Double
    Dim ch_Teki1_1_BW_V2_Val7_0_0_y(64, 39) As Double
    Dim ch_Teki1_1_BW_V2_Val7_0_0_dx(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val7_0_0_dy(64, 39) As Integer

    Dim ch_Teki1_1_BW_V2_Val7_0_0_dr(64, 39) As Double
    Dim ch_Teki1_1_BW_V2_Val7_0_0_drt(64, 39) As Integer

    Dim ch_Teki1_1_BW_V2_Val7_0_0_acnt(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val7_0_0_stf(64, 39) As Integer

    Dim ch_Teki1_1_BW_V2_Val7_0_0_bonbon(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val7_0_0_bonbon_cnt(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val7_0_0_active(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val7_0_0_cnt(64) As Integer


    ''' <summary>
    ''' Val8 ends the BW_V2 run. A new group would need all eleven two-bound arrays and its own cnt
    ''' array, with the same bounds.
    ''' </summary>
    Dim ch_Teki1_1_BW_V2_Val8_0_0_x(64, 39) As Double
    Dim ch_Teki1_1_BW_V2_Val8_0_0_y(64, 39) As Double
    Dim ch_Teki1_1_BW_V2_Val8_0_0_dx(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val8_0_0_dy(64, 39) As Integer

    Dim ch_Teki1_1_BW_V2_Val8_0_0_dr(64, 39) As Double
    Dim ch_Teki1_1_BW_V2_Val8_0_0_drt(64, 39) As Integer

    Dim ch_Teki1_1_BW_V2_Val8_0_0_acnt(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val8_0_0_stf(64, 39) As Integer

    Dim ch_Teki1_1_BW_V2_Val8_0_0_bonbon(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val8_0_0_bonbon_cnt(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val8_0_0_active(64, 39) As Integer
    Dim ch_Teki1_1_BW_V2_Val8_0_0_cnt(64) As Integer


    ''' <summary>
    ''' BW_L_V2 and BW_R_V2 form a single L/R pair of 40 slots. They are separate from the unsided
    ''' BW_V2 groups above.
    ''' </summary>
    Dim ch_Teki1_1_BW_L_V2_Val0_0_0_x(64, 39) As Double
    Dim ch_Teki1_1_BW_L_V2_Val0_0_0_y(64, 39) As Double
    Dim ch_Teki1_1_BW_L_V2_Val0_0_0_dx(64, 39) As Integer
    Dim ch_Teki1_1_BW_L_V2_Val0_0_0_dy(64, 39) As Integer

    Dim ch_Teki1_1_BW_L_V2_Val0_0_0_dr(64, 39) As Double
    Dim ch_Teki1_1_BW_L_V2_Val0_0_0_drt(64, 39) As Integer

    Dim ch_Teki1_1_BW_L_V2_Val0_0_0_acnt(64, 39) As Integer
    Dim ch_Teki1_1_BW_L_V2_Val0_0_0_stf(64, 39) As Integer
    Dim ch_Teki1_1_BW_L_V2_Val0_0_0_bonbon(64, 39) As Integer
    Dim ch_Teki1_1_BW_L_V2_Val0_0_0_bonbon_cnt(64, 39) As Integer

    Dim ch_Teki1_1_BW_L_V2_Val0_0_0_active(64, 39) As Integer
    Dim ch_Teki1_1_BW_L_V2_Val0_0_0_cnt(64) As Integer


    Dim ch_Teki1_1_BW_R_V2_Val0_0_0_x(64, 39) As Double
    Dim ch_Teki1_1_BW_R_V2_Val0_0_0_y(64, 39) As Double
    Dim ch_Teki1_1_BW_R_V2_Val0_0_0_dx(64, 39) As Integer
    Dim ch_Teki1_1_BW_R_V2_Val0_0_0_dy(64, 39) As Integer

    Dim ch_Teki1_1_BW_R_V2_Val0_0_0_dr(64, 39) As Double
    Dim ch_Teki1_1_BW_R_V2_Val0_0_0_drt(64, 39) As Integer

    Dim ch_Teki1_1_BW_R_V2_Val0_0_0_acnt(64, 39) As Integer
    Dim ch_Teki1_1_BW_R_V2_Val0_0_0_stf(64, 39) As Integer
    Dim ch_Teki1_1_BW_R_V2_Val0_0_0_bonbon(64, 39) As Integer
    Dim ch_Teki1_1_BW_R_V2_Val0_0_0_bonbon_cnt(64, 39) As Integer

    Dim ch_Teki1_1_BW_R_V2_Val0_0_0_active(64, 39) As Integer
    Dim ch_Teki1_1_BW_R_V2_Val0_0_0_cnt(64) As Integer


    ''' <summary>
    ''' BW V3, V5, V7 and V9 each come as one L/R pair. The slot count rises with the V number: 60,
    ''' 100, 140 and 180.
    ''' </summary>
    Dim ch_Teki1_1_BW_L_V3_Val0_0_0_x(64, 59) As Double
    Dim ch_Teki1_1_BW_L_V3_Val0_0_0_y(64, 59) As Double
    Dim ch_Teki1_1_BW_L_V3_Val0_0_0_dx(64, 59) As Integer
    Dim ch_Teki1_1_BW_L_V3_Val0_0_0_dy(64, 59) As Integer

    Dim ch_Teki1_1_BW_L_V3_Val0_0_0_dr(64, 59) As Double
    Dim ch_Teki1_1_BW_L_V3_Val0_0_0_drt(64, 59) As Integer

    Dim ch_Teki1_1_BW_L_V3_Val0_0_0_acnt(64, 59) As Integer
    Dim ch_Teki1_1_BW_L_V3_Val0_0_0_stf(64, 59) As Integer
    Dim ch_Teki1_1_BW_L_V3_Val0_0_0_bonbon(64, 59) As Integer
    Dim ch_Teki1_1_BW_L_V3_Val0_0_0_bonbon_cnt(64, 59) As Integer

    Dim ch_Teki1_1_BW_L_V3_Val0_0_0_active(64, 59) As Integer
    Dim ch_Teki1_1_BW_L_V3_Val0_0_0_cnt(64) As Integer


    Dim ch_Teki1_1_BW_R_V3_Val0_0_0_x(64, 59) As Double
    Dim ch_Teki1_1_BW_R_V3_Val0_0_0_y(64, 59) As Double
    Dim ch_Teki1_1_BW_R_V3_Val0_0_0_dx(64, 59) As Integer
    Dim ch_Teki1_1_BW_R_V3_Val0_0_0_dy(64, 59) As Integer

    Dim ch_Teki1_1_BW_R_V3_Val0_0_0_dr(64, 59) As Double
    Dim ch_Teki1_1_BW_R_V3_Val0_0_0_drt(64, 59) As Integer

    Dim ch_Teki1_1_BW_R_V3_Val0_0_0_acnt(64, 59) As Integer
    Dim ch_Teki1_1_BW_R_V3_Val0_0_0_stf(64, 59) As Integer

    Dim ch_Teki1_1_BW_R_V3_Val0_0_0_bonbon(64, 59) As Integer
    Dim ch_Teki1_1_BW_R_V3_Val0_0_0_bonbon_cnt(64, 59) As Integer
    Dim ch_Teki1_1_BW_R_V3_Val0_0_0_active(64, 59) As Integer
    Dim ch_Teki1_1_BW_R_V3_Val0_0_0_cnt(64) As Integer


    ''' <summary>
    ''' BW V5 uses (64, 99), the same bounds as the C and Arm V5 groups.
    ''' </summary>
    Dim ch_Teki1_1_BW_L_V5_Val0_0_0_x(64, 99) As Double
    Dim ch_Teki1_1_BW_L_V5_Val0_0_0_y(64, 99) As Double
    Dim ch_Teki1_1_BW_L_V5_Val0_0_0_dx(64, 99) As Integer
    Dim ch_Teki1_1_BW_L_V5_Val0_0_0_dy(64, 99) As Integer

    Dim ch_Teki1_1_BW_L_V5_Val0_0_0_dr(64, 99) As Double
    Dim ch_Teki1_1_BW_L_V5_Val0_0_0_drt(64, 99) As Integer

    Dim ch_Teki1_1_BW_L_V5_Val0_0_0_acnt(64, 99) As Integer
    Dim ch_Teki1_1_BW_L_V5_Val0_0_0_stf(64, 99) As Integer

    Dim ch_Teki1_1_BW_L_V5_Val0_0_0_bonbon(64, 99) As Integer
    Dim ch_Teki1_1_BW_L_V5_Val0_0_0_bonbon_cnt(64, 99) As Integer
    Dim ch_Teki1_1_BW_L_V5_Val0_0_0_active(64, 99) As Integer
    Dim ch_Teki1_1_BW_L_V5_Val0_0_0_cnt(64) As Integer


    Dim ch_Teki1_1_BW_R_V5_Val0_0_0_x(64, 99) As Double
    Dim ch_Teki1_1_BW_R_V5_Val0_0_0_y(64, 99) As Double
    Dim ch_Teki1_1_BW_R_V5_Val0_0_0_dx(64, 99) As Integer
    Dim ch_Teki1_1_BW_R_V5_Val0_0_0_dy(64, 99) As Integer

    Dim ch_Teki1_1_BW_R_V5_Val0_0_0_dr(64, 99) As Double
    Dim ch_Teki1_1_BW_R_V5_Val0_0_0_drt(64, 99) As Integer

    Dim ch_Teki1_1_BW_R_V5_Val0_0_0_acnt(64, 99) As Integer
    Dim ch_Teki1_1_BW_R_V5_Val0_0_0_stf(64, 99) As Integer

    Dim ch_Teki1_1_BW_R_V5_Val0_0_0_bonbon(64, 99) As Integer
    Dim ch_Teki1_1_BW_R_V5_Val0_0_0_bonbon_cnt(64, 99) As Integer
    Dim ch_Teki1_1_BW_R_V5_Val0_0_0_active(64, 99) As Integer
    Dim ch_Teki1_1_BW_R_V5_Val0_0_0_cnt(64) As Integer


    ''' <summary>
    ''' BW V7 uses (64, 139), the same bounds as the Arm and Setuno V7 groups.
    ''' </summary>
    Dim ch_Teki1_1_BW_L_V7_Val0_0_0_x(64, 139) As Double
    Dim ch_Teki1_1_BW_L_V7_Val0_0_0_y(64, 139) As Double
    Dim ch_Teki1_1_BW_L_V7_Val0_0_0_dx(64, 139) As Integer
    Dim ch_Teki1_1_BW_L_V7_Val0_0_0_dy(64, 139) As Integer

    Dim ch_Teki1_1_BW_L_V7_Val0_0_0_dr(64, 139) As Double
    Dim ch_Teki1_1_BW_L_V7_Val0_0_0_drt(64, 139) As Integer

    Dim ch_Teki1_1_BW_L_V7_Val0_0_0_acnt(64, 139) As Integer
    Dim ch_Teki1_1_BW_L_V7_Val0_0_0_stf(64, 139) As Integer

    Dim ch_Teki1_1_BW_L_V7_Val0_0_0_bonbon(64, 139) As Integer
    Dim ch_Teki1_1_BW_L_V7_Val0_0_0_bonbon_cnt(64, 139) As Integer
    Dim ch_Teki1_1_BW_L_V7_Val0_0_0_active(64, 139) As Integer
    Dim ch_Teki1_1_BW_L_V7_Val0_0_0_cnt(64) As Integer


    Dim ch_Teki1_1_BW_R_V7_Val0_0_0_x(64, 139) As Double
    Dim ch_Teki1_1_BW_R_V7_Val0_0_0_y(64, 139) As Double
    Dim ch_Teki1_1_BW_R_V7_Val0_0_0_dx(64, 139) As Integer
    Dim ch_Teki1_1_BW_R_V7_Val0_0_0_dy(64, 139) As Integer

    Dim ch_Teki1_1_BW_R_V7_Val0_0_0_dr(64, 139) As Double
    Dim ch_Teki1_1_BW_R_V7_Val0_0_0_drt(64, 139) As Integer

    Dim ch_Teki1_1_BW_R_V7_Val0_0_0_acnt(64, 139) As Integer
    Dim ch_Teki1_1_BW_R_V7_Val0_0_0_stf(64, 139) As Integer

    Dim ch_Teki1_1_BW_R_V7_Val0_0_0_bonbon(64, 139) As Integer
    Dim ch_Teki1_1_BW_R_V7_Val0_0_0_bonbon_cnt(64, 139) As Integer
    Dim ch_Teki1_1_BW_R_V7_Val0_0_0_active(64, 139) As Integer
    Dim ch_Teki1_1_BW_R_V7_Val0_0_0_cnt(64) As Integer


    ''' <summary>
    ''' 180 slots per enemy (0 to 179). Each Double array here takes 65 × 180 × 8 = 93,600 bytes,
    ''' the largest bullet tables in the class, and above the 85,000-byte large object heap
    ''' threshold.
    ''' </summary>
    Dim ch_Teki1_1_BW_L_V9_Val0_0_0_x(64, 179) As Double
    Dim ch_Teki1_1_BW_L_V9_Val0_0_0_y(64, 179) As Double
    ''' <summary>
    ''' The Integer arrays of a V9 group take 65 × 180 × 4 = 46,800 bytes each, below the
    ''' 85,000-byte threshold, so only x, y and dr go on the large object heap. One V9 group totals
    ''' 280,800 + 374,400 = 655,200 bytes, plus cnt.
    ''' </summary>
    Dim ch_Teki1_1_BW_L_V9_Val0_0_0_dx(64, 179) As Integer
    Dim ch_Teki1_1_BW_L_V9_Val0_0_0_dy(64, 179) As Integer

    Dim ch_Teki1_1_BW_L_V9_Val0_0_0_dr(64, 179) As Double
    Dim ch_Teki1_1_BW_L_V9_Val0_0_0_drt(64, 179) As Integer

    Dim ch_Teki1_1_BW_L_V9_Val0_0_0_acnt(64, 179) As Integer
    Dim ch_Teki1_1_BW_L_V9_Val0_0_0_stf(64, 179) As Integer

    Dim ch_Teki1_1_BW_L_V9_Val0_0_0_bonbon(64, 179) As Integer
    Dim ch_Teki1_1_BW_L_V9_Val0_0_0_bonbon_cnt(64, 179) As Integer
    Dim ch_Teki1_1_BW_L_V9_Val0_0_0_active(64, 179) As Integer
    Dim ch_Teki1_1_BW_L_V9_Val0_0_0_cnt(64) As Integer


    ''' <summary>
    ''' BW_R_V9 mirrors BW_L_V9. The pair together takes 2 × 655,200 = 1,310,400 bytes.
    ''' </summary>
    Dim ch_Teki1_1_BW_R_V9_Val0_0_0_x(64, 179) As Double
    Dim ch_Teki1_1_BW_R_V9_Val0_0_0_y(64, 179) As Double
    Dim ch_Teki1_1_BW_R_V9_Val0_0_0_dx(64, 179) As Integer
    Dim ch_Teki1_1_BW_R_V9_Val0_0_0_dy(64, 179) As Integer

    Dim ch_Teki1_1_BW_R_V9_Val0_0_0_dr(64, 179) As Double
    Dim ch_Teki1_1_BW_R_V9_Val0_0_0_drt(64, 179) As Integer

    Dim ch_Teki1_1_BW_R_V9_Val0_0_0_acnt(64, 179) As Integer
    Dim ch_Teki1_1_BW_R_V9_Val0_0_0_stf(64, 179) As Integer

    Dim ch_Teki1_1_BW_R_V9_Val0_0_0_bonbon(64, 179) As Integer
    Dim ch_Teki1_1_BW_R_V9_Val0_0_0_bonbon_cnt(64, 179) As Integer
    Dim ch_Teki1_1_BW_R_V9_Val0_0_0_active(64, 179) As Integer
    Dim ch_Teki1_1_BW_R_V9_Val0_0_0_cnt(64) As Integer


    ''' <summary>
    ''' A single value, not a table, though it sits with the item arrays.
    ''' </summary>
    Dim ch_Item1_1_Jiki1_1_Speed As Integer = 0
    ''' <summary>
    ''' Item table: 65 rows of 9 slots (0 to 8), 585 entries per array. Active and Active2 are two
    ''' separate flag arrays with the same bounds, so each can change without the other.
    ''' </summary>
    Dim ch_Item1_1_x(64, 8) As Integer
    ''' <summary>
    ''' y, dx and dy share the (64, 8) bounds of x. An item entry is addressed as (row, slot), with
    ''' the row up to 64 and the slot up to 8.
    ''' </summary>
    Dim ch_Item1_1_y(64, 8) As Integer
    Dim ch_Item1_1_dx(64, 8) As Integer
    Dim ch_Item1_1_dy(64, 8) As Integer

    ''' <summary>
    ''' cnt1_1 and cn1_1 are two different arrays with close names, both (64, 8). A write to one
    ''' leaves the other unchanged.
    ''' </summary>
    Dim ch_Item1_1_cnt1_1(64, 8) As Integer
    Dim ch_Item1_1_cn1_1(64, 8) As Integer

    Dim ch_Item1_1_drt1_1(64, 8) As Integer
    ''' <summary>
    ''' The only Double in the item table; the positions and steps are Integer.
    ''' </summary>
    Dim ch_Item1_1_dr1_1(64, 8) As Double

    ''' <summary>
    ''' acnt and acn are likewise distinct arrays. Each holds 585 entries × 4 bytes = 2,340 bytes.
    ''' </summary>
    Dim ch_Item1_1_acnt(64, 8) As Integer
    Dim ch_Item1_1_acn(64, 8) As Integer
    Dim ch_Item1_1_Active(64, 8) As Integer
    Dim ch_Item1_1_Active2(64, 8) As Integer


    ''' <summary>
    ''' ch_GameOver_Scnt is private and starts at 0. Code outside Form1 cannot reset it. It returns
    ''' to 0 only when a new Form1 is constructed or when Form1's own code assigns it.
    ''' </summary>
    Dim ch_GameOver_Scnt As Integer = 0

End Class
