Partial Public Class frm1060NFlag
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles needs bb91 to be declared WithEvents in the other part of this partial class, so
    ''' renaming or removing that control stops this file from compiling. The number comes from the
    ''' literal, not from sender, so it must be kept equal to the digits in the handler's name by
    ''' hand.
    ''' </summary>
    Private Sub bb91_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb91.Click
        bb_Click(91)
    End Sub
    ''' <summary>
    ''' sender and e are never read, so bb_Click receives only the number and cannot tell which
    ''' control raised the click.
    ''' </summary>
    Private Sub bb92_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb92.Click
        bb_Click(92)
    End Sub
    Private Sub bb93_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb93.Click
        bb_Click(93)
    End Sub
    Private Sub bb94_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb94.Click
        bb_Click(94)
    End Sub
    Private Sub bb95_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb95.Click
        bb_Click(95)
    End Sub
    Private Sub bb96_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb96.Click
        bb_Click(96)
    End Sub
    Private Sub bb97_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb97.Click
        bb_Click(97)
    End Sub
    Private Sub bb98_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb98.Click
        bb_Click(98)
    End Sub
    Private Sub bb99_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb99.Click
        bb_Click(99)
    End Sub
    ''' <summary>
    ''' When a handler is copied to make a new one, the Handles target and the argument must be
    ''' changed together. Otherwise two buttons would send the same number, and nothing here would
    ''' catch it.
    ''' </summary>
    Private Sub bb100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb100.Click
        bb_Click(100)
    End Sub
    Private Sub bb101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb101.Click
        bb_Click(101)
    End Sub
    Private Sub bb102_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb102.Click
        bb_Click(102)
    End Sub
    Private Sub bb103_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb103.Click
        bb_Click(103)
    End Sub
    Private Sub bb104_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb104.Click
        bb_Click(104)
    End Sub
    Private Sub bb105_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb105.Click
        bb_Click(105)
    End Sub
    Private Sub bb106_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb106.Click
        bb_Click(106)
    End Sub
    Private Sub bb107_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb107.Click
        bb_Click(107)
    End Sub
    Private Sub bb108_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb108.Click
        bb_Click(108)
    End Sub
    Private Sub bb109_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb109.Click
        bb_Click(109)
    End Sub
    Private Sub bb110_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb110.Click
        bb_Click(110)
    End Sub
    Private Sub bb111_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb111.Click
        bb_Click(111)
    End Sub
    Private Sub bb112_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb112.Click
        bb_Click(112)
    End Sub
    Private Sub bb113_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb113.Click
        bb_Click(113)
    End Sub
    Private Sub bb114_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb114.Click
        bb_Click(114)
    End Sub
    Private Sub bb115_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb115.Click
        bb_Click(115)
    End Sub
    Private Sub bb116_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb116.Click
        bb_Click(116)
    End Sub
    Private Sub bb117_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb117.Click
        bb_Click(117)
    End Sub
    Private Sub bb118_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb118.Click
        bb_Click(118)
    End Sub
    Private Sub bb119_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb119.Click
        bb_Click(119)
    End Sub
    Private Sub bb120_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb120.Click
        bb_Click(120)
    End Sub
    Private Sub bb121_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb121.Click
        bb_Click(121)
    End Sub
    Private Sub bb122_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb122.Click
        bb_Click(122)
    End Sub
    Private Sub bb123_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb123.Click
        bb_Click(123)
    End Sub
    Private Sub bb124_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb124.Click
        bb_Click(124)
    End Sub
    Private Sub bb125_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb125.Click
        bb_Click(125)
    End Sub
    Private Sub bb126_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb126.Click
        bb_Click(126)
    End Sub
    ''' <summary>
    ''' The numbers run from 91 to 127 in this part. A button numbered beyond 127 is not routed to
    ''' bb_Click from this file until a handler like these is written for it.
    ''' </summary>
    Private Sub bb127_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bb127.Click
        bb_Click(127)
    End Sub
End Class
