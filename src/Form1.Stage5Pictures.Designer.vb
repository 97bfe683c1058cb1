Option Explicit On

Imports System.Math
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Convert

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Declare Global Public Constants and Variables"

    ''' <summary>
    ''' WithEvents makes the runtime reattach any Handles-clause handlers whenever one of these
    ''' fields is reassigned, so a panel should be replaced by assigning its field; a separately
    ''' created control gets none of those handlers.
    ''' </summary>
    Friend WithEvents PicSt5_Sfs0_5 As PictureBox
    Friend WithEvents PicSt5_Sfs0_6 As PictureBox
    Friend WithEvents PicSt5_Sfs0_7 As PictureBox
    Friend WithEvents PicSt5_Sfs0_8 As PictureBox
    Friend WithEvents PicSt5_Sfs0_9 As PictureBox
    ''' <summary>
    ''' Fields ending in _Bkf00 or _ValNN repeat the group and panel numbers of the base panel they
    ''' belong to. The ValNN index counts that panel's indicators, e.g. Sfs0_7 has Val00 to Val03,
    ''' and declaration order is not sorted by panel.
    ''' </summary>
    Friend WithEvents PicSt5_Sfs0_6_Bkf00 As PictureBox
    Friend WithEvents PicSt5_Sfs0_1_Bkf00 As PictureBox
    Friend WithEvents PicSt5_Sfs0_7_Val03 As PictureBox
    ''' <summary>
    ''' Panel numbering does not always start at 0: in these declarations this group begins at 1,
    ''' while the Sfs2 group begins at 0.
    ''' </summary>
    Friend WithEvents PicSt5_Sfs1_1 As PictureBox
    Friend WithEvents PicSt5_Sfs1_2 As PictureBox
    Friend WithEvents PicSt5_Sfs1_3 As PictureBox
    Friend WithEvents PicSt5_Sfs1_4 As PictureBox
    Friend WithEvents PicSt5_Sfs1_5 As PictureBox
    Friend WithEvents PicSt5_Sfs1_6 As PictureBox
    Friend WithEvents PicSt5_Sfs1_7 As PictureBox
    Friend WithEvents PicSt5_Sfs1_8 As PictureBox
    Friend WithEvents PicSt5_Sfs1_9 As PictureBox
    Friend WithEvents PicSt5_Sfs1_10 As PictureBox
    Friend WithEvents PicSt5_Sfs1_11 As PictureBox
    Friend WithEvents PicSt5_Sfs1_12 As PictureBox
    Friend WithEvents PicSt5_Sfs1_13 As PictureBox
    Friend WithEvents PicSt5_Sfs1_14 As PictureBox
    Friend WithEvents PicSt5_Sfs1_6_Bkf00 As PictureBox
    Friend WithEvents PicSt5_Sfs1_10_Bkf00 As PictureBox
    Friend WithEvents PicSt5_Sfs1_13_Val00 As PictureBox
    Friend WithEvents PicSt5_Sfs2_0 As PictureBox
    Friend WithEvents PicSt5_Sfs2_1 As PictureBox
    Friend WithEvents PicSt5_Sfs2_2 As PictureBox
    Friend WithEvents PicSt5_Sfs2_3 As PictureBox
    Friend WithEvents PicSt5_Sfs2_4 As PictureBox
    Friend WithEvents PicSt5_Sfs2_5 As PictureBox
    Friend WithEvents PicSt5_Sfs2_6 As PictureBox
    Friend WithEvents PicSt5_Sfs2_7 As PictureBox
    Friend WithEvents PicSt5_Sfs2_8 As PictureBox
    Friend WithEvents PicSt5_Sfs2_9 As PictureBox
    Friend WithEvents PicSt5_Sfs2_10 As PictureBox
    Friend WithEvents PicSt5_Sfs2_11 As PictureBox
    Friend WithEvents PicSt5_Sfs2_1_Bkf00 As PictureBox

#End Region

End Class
