Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Partial Public Class frmSMFlag
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This part of frmSMFlag gives each numbered button its own Click handler, from btn21 through
    ''' btn127. That is 107 handlers (127 - 21 + 1), with no number skipped. Each one is bound by
    ''' its Handles clause, so the button field must be declared WithEvents under exactly the name
    ''' in the clause. Renaming the button without changing the clause stops the build.
    ''' </summary>
    Private Sub btn21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn21.Click
        ' The number comes from a literal typed into each handler, not from sender. The handler
        ' name, the Handles clause and the literal must therefore be kept in step by hand. A
        ' copied handler that keeps the old literal still compiles and runs, but sends another
        ' button's number. Because sender and e are ignored, a button's Text, Tag or position has
        ' no effect on the number sent. The Call keyword is optional, and dropping it changes
        ' nothing.
        Call btn_Click(21)
    End Sub
    ''' <summary>
    ''' The Sub's parameter list matches the (Object, EventArgs) shape of the Button Click event,
    ''' which the Handles clause needs in order to compile; the parameters are still declared even
    ''' though the body reads neither of them.
    ''' </summary>
    Private Sub btn22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn22.Click
        ' The handler returns only after btn_Click returns, and both run on the UI thread that
        ' raised the Click event.
        Call btn_Click(22)
    End Sub
    Private Sub btn23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn23.Click
        ' A method runs for every event listed in its Handles clause. If a second method also
        ' lists a button's Click event, both methods run on each click of that button. Each
        ' button's Click should appear in only one Handles clause.
        Call btn_Click(23)
    End Sub
    Private Sub btn24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn24.Click
        ' Buttons map to handlers in order from btn21, so btn24 is the fourth handler (24 - 21 +
        ' 1). Its literal 24 is what btn_Click receives for every click on btn24.
        Call btn_Click(24)
    End Sub
    Private Sub btn25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn25.Click
        Call btn_Click(25)
    End Sub
    ''' <summary>
    ''' A WithEvents field carries its Handles wiring with it. If code assigns a different Button to
    ''' btn26, this method stops hearing the old button and starts hearing the new one, and it keeps
    ''' sending 26.
    ''' </summary>
    Private Sub btn26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn26.Click
        Call btn_Click(26)
    End Sub
    Private Sub btn27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn27.Click
        Call btn_Click(27)
    End Sub
    Private Sub btn28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn28.Click
        ' No Try block wraps the call. An exception thrown inside btn_Click therefore passes out
        ' of this handler unhandled and into the form's message loop.
        Call btn_Click(28)
    End Sub
    Private Sub btn29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn29.Click
        Call btn_Click(29)
    End Sub
    Private Sub btn30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn30.Click
        Call btn_Click(30)
    End Sub
    Private Sub btn31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn31.Click
        Call btn_Click(31)
    End Sub
    ''' <summary>
    ''' Because sender and e are unused, other code in frmSMFlag could call btn32_Click(Nothing,
    ''' Nothing) directly. That call still runs btn_Click(32) exactly as a click would.
    ''' </summary>
    Private Sub btn32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn32.Click
        Call btn_Click(32)
    End Sub
    Private Sub btn33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn33.Click
        Call btn_Click(33)
    End Sub
    Private Sub btn34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn34.Click
        Call btn_Click(34)
    End Sub
    Private Sub btn35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn35.Click
        Call btn_Click(35)
    End Sub
    ''' <summary>
    ''' A disabled button raises no Click from the mouse or keyboard, so btn_Click(36) runs only
    ''' while btn36 is enabled. The Enabled state is set outside this file.
    ''' </summary>
    Private Sub btn36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn36.Click
        Call btn_Click(36)
    End Sub
    Private Sub btn37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn37.Click
        Call btn_Click(37)
    End Sub
    Private Sub btn38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn38.Click
        Call btn_Click(38)
    End Sub
    Private Sub btn39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn39.Click
        Call btn_Click(39)
    End Sub
    Private Sub btn40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn40.Click
        ' Clicks are queued as window messages on the UI thread. A second click cannot start this
        ' handler until the first call returns, unless btn_Click pumps messages while it runs.
        Call btn_Click(40)
    End Sub
    Private Sub btn41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn41.Click
        Call btn_Click(41)
    End Sub
    Private Sub btn42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn42.Click
        Call btn_Click(42)
    End Sub
    Private Sub btn43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn43.Click
        Call btn_Click(43)
    End Sub
    Private Sub btn44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn44.Click
        Call btn_Click(44)
    End Sub
    Private Sub btn45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn45.Click
        Call btn_Click(45)
    End Sub
    ''' <summary>
    ''' Private access does not stop Handles wiring. The method can still be called by name from any
    ''' part of the partial class frmSMFlag, but not from outside it.
    ''' </summary>
    Private Sub btn46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn46.Click
        Call btn_Click(46)
    End Sub
    Private Sub btn47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn47.Click
        Call btn_Click(47)
    End Sub
    Private Sub btn48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn48.Click
        Call btn_Click(48)
    End Sub
    Private Sub btn49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn49.Click
        Call btn_Click(49)
    End Sub
    Private Sub btn50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn50.Click
        ' Worked position: btn50 is the thirtieth handler (50 - 21 + 1 = 30). Sequence checks like
        ' this help confirm that no button in the range has been left without a handler.
        Call btn_Click(50)
    End Sub
    Private Sub btn51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn51.Click
        Call btn_Click(51)
    End Sub
    Private Sub btn52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn52.Click
        Call btn_Click(52)
    End Sub
    Private Sub btn53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn53.Click
        Call btn_Click(53)
    End Sub
    Private Sub btn54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn54.Click
        Call btn_Click(54)
    End Sub
    Private Sub btn55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn55.Click
        Call btn_Click(55)
    End Sub
    ''' <summary>
    ''' If this handler is deleted, a click on btn56 still raises Click but nothing here runs, and
    ''' no error appears at build time or at run time.
    ''' </summary>
    Private Sub btn56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn56.Click
        Call btn_Click(56)
    End Sub
    Private Sub btn57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn57.Click
        Call btn_Click(57)
    End Sub
    Private Sub btn58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn58.Click
        Call btn_Click(58)
    End Sub
    Private Sub btn59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn59.Click
        Call btn_Click(59)
    End Sub
    Private Sub btn60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn60.Click
        Call btn_Click(60)
    End Sub
    ''' <summary>
    ''' The handler becomes attached only when a Button object is assigned to btn61. Before that
    ''' assignment, or while the field holds Nothing, no Click reaches this method.
    ''' </summary>
    Private Sub btn61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn61.Click
        Call btn_Click(61)
    End Sub
    Private Sub btn62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn62.Click
        Call btn_Click(62)
    End Sub
    Private Sub btn63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn63.Click
        Call btn_Click(63)
    End Sub
    Private Sub btn64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn64.Click
        Call btn_Click(64)
    End Sub
    Private Sub btn65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn65.Click
        Call btn_Click(65)
    End Sub
    ''' <summary>
    ''' If one of these buttons is the form's AcceptButton or CancelButton, pressing Enter or Esc
    ''' raises its Click. This handler then sends the number in the same way as a mouse click.
    ''' </summary>
    Private Sub btn66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn66.Click
        Call btn_Click(66)
    End Sub
    Private Sub btn67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn67.Click
        Call btn_Click(67)
    End Sub
    Private Sub btn68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn68.Click
        Call btn_Click(68)
    End Sub
    Private Sub btn69_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn69.Click
        Call btn_Click(69)
    End Sub
    Private Sub btn70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn70.Click
        Call btn_Click(70)
    End Sub
    Private Sub btn71_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn71.Click
        ' Each handler keeps no state of its own, so repeated clicks on btn71 send 71 every time.
        ' Any handling of repeats or duplicates is up to btn_Click.
        Call btn_Click(71)
    End Sub
    Private Sub btn72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn72.Click
        Call btn_Click(72)
    End Sub
    Private Sub btn73_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn73.Click
        Call btn_Click(73)
    End Sub
    Private Sub btn74_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn74.Click
        Call btn_Click(74)
    End Sub
    Private Sub btn75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn75.Click
        Call btn_Click(75)
    End Sub
    Private Sub btn76_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn76.Click
        Call btn_Click(76)
    End Sub
    Private Sub btn77_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn77.Click
        Call btn_Click(77)
    End Sub
    Private Sub btn78_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn78.Click
        Call btn_Click(78)
    End Sub
    Private Sub btn79_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn79.Click
        Call btn_Click(79)
    End Sub
    ''' <summary>
    ''' A Click handler attached at run time with AddHandler also runs alongside this one. Handlers
    ''' run in the order they were attached, and each one receives the same click.
    ''' </summary>
    Private Sub btn80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn80.Click
        Call btn_Click(80)
    End Sub
    Private Sub btn81_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn81.Click
        Call btn_Click(81)
    End Sub
    Private Sub btn82_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn82.Click
        Call btn_Click(82)
    End Sub
    Private Sub btn83_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn83.Click
        Call btn_Click(83)
    End Sub
    Private Sub btn84_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn84.Click
        Call btn_Click(84)
    End Sub
    Private Sub btn85_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn85.Click
        Call btn_Click(85)
    End Sub
    Private Sub btn86_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn86.Click
        Call btn_Click(86)
    End Sub
    Private Sub btn87_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn87.Click
        Call btn_Click(87)
    End Sub
    ''' <summary>
    ''' Keeping the handlers in ascending order makes a gap or a duplicate easy to spot. The order
    ''' of methods in the file has no effect on which one runs for which button.
    ''' </summary>
    Private Sub btn88_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn88.Click
        Call btn_Click(88)
    End Sub
    Private Sub btn89_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn89.Click
        Call btn_Click(89)
    End Sub
    Private Sub btn90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn90.Click
        Call btn_Click(90)
    End Sub
    Private Sub btn91_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn91.Click
        Call btn_Click(91)
    End Sub
    Private Sub btn92_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn92.Click
        Call btn_Click(92)
    End Sub
    Private Sub btn93_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn93.Click
        Call btn_Click(93)
    End Sub
    Private Sub btn94_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn94.Click
        Call btn_Click(94)
    End Sub
    Private Sub btn95_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn95.Click
        Call btn_Click(95)
    End Sub
    Private Sub btn96_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn96.Click
        Call btn_Click(96)
    End Sub
    Private Sub btn97_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn97.Click
        Call btn_Click(97)
    End Sub
    Private Sub btn98_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn98.Click
        Call btn_Click(98)
    End Sub
    ''' <summary>
    ''' 99 is the last two-digit number in the range. From here on, names and literals have three
    ''' digits, and all three must match in the name, the Handles clause and the call.
    ''' </summary>
    Private Sub btn99_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn99.Click
        Call btn_Click(99)
    End Sub
    ''' <summary>
    ''' btn100 is handler 80 (100 - 21 + 1). A typo that wrote 10 or 1000 in the call would still
    ''' compile and would send that wrong number without any warning.
    ''' </summary>
    Private Sub btn100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn100.Click
        Call btn_Click(100)
    End Sub
    Private Sub btn101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn101.Click
        Call btn_Click(101)
    End Sub
    Private Sub btn102_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn102.Click
        Call btn_Click(102)
    End Sub
    Private Sub btn103_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn103.Click
        Call btn_Click(103)
    End Sub
    Private Sub btn104_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn104.Click
        Call btn_Click(104)
    End Sub
    Private Sub btn105_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn105.Click
        Call btn_Click(105)
    End Sub
    Private Sub btn106_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn106.Click
        Call btn_Click(106)
    End Sub
    ''' <summary>
    ''' Nothing in this handler checks the literal against a range. btn_Click receives 107
    ''' unchanged, and any bounds on the number are enforced there or nowhere.
    ''' </summary>
    Private Sub btn107_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn107.Click
        Call btn_Click(107)
    End Sub
    Private Sub btn108_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn108.Click
        Call btn_Click(108)
    End Sub
    Private Sub btn109_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn109.Click
        Call btn_Click(109)
    End Sub
    Private Sub btn110_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn110.Click
        Call btn_Click(110)
    End Sub
    Private Sub btn111_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn111.Click
        Call btn_Click(111)
    End Sub
    Private Sub btn112_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn112.Click
        Call btn_Click(112)
    End Sub
    ''' <summary>
    ''' btn113 is handler 93 (113 - 21 + 1), which leaves 14 more handlers (127 - 113) after it in
    ''' this file.
    ''' </summary>
    Private Sub btn113_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn113.Click
        Call btn_Click(113)
    End Sub
    Private Sub btn114_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn114.Click
        Call btn_Click(114)
    End Sub
    Private Sub btn115_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn115.Click
        Call btn_Click(115)
    End Sub
    Private Sub btn116_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn116.Click
        Call btn_Click(116)
    End Sub
    Private Sub btn117_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn117.Click
        Call btn_Click(117)
    End Sub
    Private Sub btn118_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn118.Click
        Call btn_Click(118)
    End Sub
    Private Sub btn119_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn119.Click
        Call btn_Click(119)
    End Sub
    ''' <summary>
    ''' The literal is a plain Integer constant. If it is changed here, clicks on btn120 send the
    ''' new value while the handler name still says 120.
    ''' </summary>
    Private Sub btn120_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn120.Click
        Call btn_Click(120)
    End Sub
    Private Sub btn121_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn121.Click
        Call btn_Click(121)
    End Sub
    Private Sub btn122_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn122.Click
        Call btn_Click(122)
    End Sub
    Private Sub btn123_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn123.Click
        Call btn_Click(123)
    End Sub
    Private Sub btn124_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn124.Click
        Call btn_Click(124)
    End Sub
    Private Sub btn125_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn125.Click
        Call btn_Click(125)
    End Sub
    Private Sub btn126_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn126.Click
        ' btn126 is handler 106, the second to last, and it follows the same pattern of one
        ' handler, one Handles clause and one matching literal.
        Call btn_Click(126)
    End Sub
    ''' <summary>
    ''' This is the last handler, and the range stops at 127 only because no button past it has one
    ''' here. A new button needs its own handler with a literal that matches its name, since nothing
    ''' in this file derives the number from the control.
    ''' </summary>
    Private Sub btn127_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn127.Click
        ' This call is the 107th and final one, and it sends 127. A click anywhere else on the
        ' form that is not on a wired button reaches none of these handlers.
        Call btn_Click(127)
    End Sub
End Class
