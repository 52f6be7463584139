' Turns the computer keyboard into a row of slot values. A timer fires repeatedly, each tick is
' passed onto the form's thread, and PollSlots writes either a velocity-derived value or zero into
' one slot per watched key. Seven text boxes set the base slot, the octave shift, the velocity and
' four separate arrow-key slots, and InitParams copies them into fields that PollSlots reads. The
' shared EventsAreEnabled flag mutes the guarded handlers while the form starts and closes.
' Load_INI runs before the first poll, and Save_INI runs when a parameter box loses focus, when
' the mouse leaves it, and on close.
Imports Pribevel

Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Clearing the flag first makes the guarded handlers ignore text changes made while
        ' Load_INI runs.
        EventsAreEnabled = False

        ToolTips_Init()
        Load_INI()
        ' InitParams must follow Load_INI and come before the timer starts, so the first PollSlots
        ' already uses the loaded values and not the defaults.
        InitParams()
        mtimer = New MilliTimer(100)
        mtimer.Interval = 5
        ' From here on every MilliTimerElapsed event leads to one PollSlots call, until
        ' FormClosing stops the timer.
        mtimer.Start()

        Text = AppTitleAndVersion("")
        ' The flag is set again only at the end, so the handlers come alive once startup is
        ' complete.
        EventsAreEnabled = True
        Me.Refresh()
        Opacity = 100
    End Sub


    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' With the flag cleared, the location and parameter handlers do nothing while the form
        ' closes. Stopping the timer before saving keeps further ticks from invoking onto a
        ' closing form.
        EventsAreEnabled = False
        If mtimer IsNot Nothing Then mtimer.Stop()
        Save_INI()
    End Sub

    Private Sub Form_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LocationChanged
        ' During startup and closing the position is left alone. At other times every move is
        ' passed through LimitFormPosition.
        If EventsAreEnabled = False Then Exit Sub

        LimitFormPosition(Me)
    End Sub


    ' ========================================================================================
    '   PARAMETERS
    ' ========================================================================================

    Private Sub Params_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_FirstKeySlot.LostFocus, txt_ArrowUpSlot.LostFocus, txt_ArrowDownSlot.LostFocus, txt_ArrowLeftSlot.LostFocus, txt_ArrowRightSlot.LostFocus, txt_Velocity.LostFocus, txt_Octave.LostFocus
        If EventsAreEnabled = False Then Exit Sub

        ' Every parameter box saves the full settings as soon as it loses focus, so edits persist
        ' without waiting for close.
        Save_INI()
    End Sub

    Private Sub Params_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_FirstKeySlot.MouseLeave, txt_ArrowUpSlot.MouseLeave, txt_ArrowDownSlot.MouseLeave, txt_ArrowLeftSlot.MouseLeave, txt_ArrowRightSlot.MouseLeave, txt_Velocity.MouseLeave, txt_Octave.MouseLeave
        If EventsAreEnabled = False Then Exit Sub

        Save_INI()
        ' Focus moves away from the text box after saving. If the box had focus, its LostFocus
        ' handler fires and saves a second time.
        Label_ArrowDownSlot.Focus()
        GroupBox_Controls.Focus()
    End Sub


    Private Sub txt_FirstKeySlot_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_FirstKeySlot.TextChanged
        If EventsAreEnabled = False Then Exit Sub

        ' InitParams re-reads all seven boxes, not just this one. The next timer tick then uses
        ' the new value.
        InitParams()
    End Sub

    Private Sub txt_ArrowUpSlot_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ArrowUpSlot.TextChanged
        If EventsAreEnabled = False Then Exit Sub

        InitParams()
    End Sub

    Private Sub txt_ArrowDownSlot_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ArrowDownSlot.TextChanged
        ' This handler and the four below have no flag check, so they refresh the fields even
        ' during startup and closing.
        InitParams()
    End Sub


    Private Sub txt_ArrowLeftSlot_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ArrowLeftSlot.TextChanged
        InitParams()
    End Sub

    Private Sub txt_ArrowRightSlot_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ArrowRightSlot.TextChanged
        InitParams()
    End Sub


    Private Sub txt_Velocity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Velocity.TextChanged
        InitParams()
    End Sub

    Private Sub txt_Octave_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Octave.TextChanged
        InitParams()
    End Sub

    ''' <summary>
    ''' These fields cache the parsed text-box values. PollSlots reads them on every tick instead of
    ''' parsing the boxes each time.
    ''' </summary>
    Private FirstKeySlot As Int32
    Private ArrowUpSlot As Int32
    Private ArrowDownSlot As Int32
    Private ArrowLeftSlot As Int32
    Private ArrowRightSlot As Int32
    Private Velocity As Int32
    Private Octave As Int32

    ''' <summary>
    ''' Each field takes the NumericValueInteger of its box. Nothing here limits the range, so any
    ''' integer the box yields reaches PollSlots as it is.
    ''' </summary>
    Private Sub InitParams()
        FirstKeySlot = txt_FirstKeySlot.NumericValueInteger
        ArrowUpSlot = txt_ArrowUpSlot.NumericValueInteger
        ArrowDownSlot = txt_ArrowDownSlot.NumericValueInteger
        ArrowLeftSlot = txt_ArrowLeftSlot.NumericValueInteger
        ArrowRightSlot = txt_ArrowRightSlot.NumericValueInteger
        Velocity = txt_Velocity.NumericValueInteger
        Octave = txt_Octave.NumericValueInteger
    End Sub


    ' =============================================================================================================
    '   TIMER
    ' =============================================================================================================

    Private WithEvents mtimer As MilliTimer


    Private Sub MilliTimerElapsed_ThreadSafe() Handles mtimer.MilliTimerElapsed
        ' Invoke runs MilliTimerElapsed on the thread that owns the form and waits for it to
        ' finish. The controls and fields are therefore touched only from that thread. The 0 only
        ' fills the delegate's single argument.
        Me.Invoke(New Action(Of Integer)(AddressOf MilliTimerElapsed), 0)
    End Sub

    Private Sub MilliTimerElapsed(ByVal n As Integer)
        ' The n argument is not used. Every tick does one complete poll.
        PollSlots()
    End Sub


    ' =============================================================================================================
    '   POLL
    ' =============================================================================================================

    Friend Sub PollSlots()
        ' The base slot is recomputed on every tick. For example, FirstKeySlot 0 with octave 0
        ' gives 60, so key A writes slot 60. Octave -5 gives 0 + 60 - 60 = 0, so A writes slot 0
        ' and OemMinus writes slot 39.
        Dim Slot As Int32 = FirstKeySlot + 60 + txt_Octave.NumericValueInteger * 12
        ' Velocity is scaled from 0..127 to 0..1000 as a Single. 127 gives 1000, 64 gives about
        ' 503.94, and 0 gives 0, so a pressed key then writes the same value as a released one.
        Dim Value As Single = Velocity * 1000.0F / 127.0F

        ' Every tick writes all 40 offset slots, each with Value or 0. A released key is therefore
        ' reset on the next tick without needing a key-up event. Offsets 0 to 15 follow the A W S
        ' E D F T G Y H U J K O L P pattern.
        If Key(Keys.A) Then Slots.WriteSlot(Slot + 0, Value) Else Slots.WriteSlot(Slot + 0, 0)
        If Key(Keys.W) Then Slots.WriteSlot(Slot + 1, Value) Else Slots.WriteSlot(Slot + 1, 0)
        If Key(Keys.S) Then Slots.WriteSlot(Slot + 2, Value) Else Slots.WriteSlot(Slot + 2, 0)
        If Key(Keys.E) Then Slots.WriteSlot(Slot + 3, Value) Else Slots.WriteSlot(Slot + 3, 0)
        If Key(Keys.D) Then Slots.WriteSlot(Slot + 4, Value) Else Slots.WriteSlot(Slot + 4, 0)
        If Key(Keys.F) Then Slots.WriteSlot(Slot + 5, Value) Else Slots.WriteSlot(Slot + 5, 0)
        If Key(Keys.T) Then Slots.WriteSlot(Slot + 6, Value) Else Slots.WriteSlot(Slot + 6, 0)
        If Key(Keys.G) Then Slots.WriteSlot(Slot + 7, Value) Else Slots.WriteSlot(Slot + 7, 0)
        If Key(Keys.Y) Then Slots.WriteSlot(Slot + 8, Value) Else Slots.WriteSlot(Slot + 8, 0)
        If Key(Keys.H) Then Slots.WriteSlot(Slot + 9, Value) Else Slots.WriteSlot(Slot + 9, 0)
        If Key(Keys.U) Then Slots.WriteSlot(Slot + 10, Value) Else Slots.WriteSlot(Slot + 10, 0)
        If Key(Keys.J) Then Slots.WriteSlot(Slot + 11, Value) Else Slots.WriteSlot(Slot + 11, 0)
        If Key(Keys.K) Then Slots.WriteSlot(Slot + 12, Value) Else Slots.WriteSlot(Slot + 12, 0)
        If Key(Keys.O) Then Slots.WriteSlot(Slot + 13, Value) Else Slots.WriteSlot(Slot + 13, 0)
        If Key(Keys.L) Then Slots.WriteSlot(Slot + 14, Value) Else Slots.WriteSlot(Slot + 14, 0)
        If Key(Keys.P) Then Slots.WriteSlot(Slot + 15, Value) Else Slots.WriteSlot(Slot + 15, 0)

        ' Four punctuation keys take offsets 16 to 19, right after P.
        If Key(Keys.Oem3) Then Slots.WriteSlot(Slot + 16, Value) Else Slots.WriteSlot(Slot + 16, 0)
        If Key(Keys.Oem7) Then Slots.WriteSlot(Slot + 17, Value) Else Slots.WriteSlot(Slot + 17, 0)
        If Key(Keys.Oemplus) Then Slots.WriteSlot(Slot + 18, Value) Else Slots.WriteSlot(Slot + 18, 0)
        If Key(Keys.OemQuestion) Then Slots.WriteSlot(Slot + 19, Value) Else Slots.WriteSlot(Slot + 19, 0)

        ' The number row takes offsets 20 to 29 in keyboard order, so D0 comes last at 29.
        If Key(Keys.D1) Then Slots.WriteSlot(Slot + 20, Value) Else Slots.WriteSlot(Slot + 20, 0)
        If Key(Keys.D2) Then Slots.WriteSlot(Slot + 21, Value) Else Slots.WriteSlot(Slot + 21, 0)
        If Key(Keys.D3) Then Slots.WriteSlot(Slot + 22, Value) Else Slots.WriteSlot(Slot + 22, 0)
        If Key(Keys.D4) Then Slots.WriteSlot(Slot + 23, Value) Else Slots.WriteSlot(Slot + 23, 0)
        If Key(Keys.D5) Then Slots.WriteSlot(Slot + 24, Value) Else Slots.WriteSlot(Slot + 24, 0)
        If Key(Keys.D6) Then Slots.WriteSlot(Slot + 25, Value) Else Slots.WriteSlot(Slot + 25, 0)
        If Key(Keys.D7) Then Slots.WriteSlot(Slot + 26, Value) Else Slots.WriteSlot(Slot + 26, 0)
        If Key(Keys.D8) Then Slots.WriteSlot(Slot + 27, Value) Else Slots.WriteSlot(Slot + 27, 0)
        If Key(Keys.D9) Then Slots.WriteSlot(Slot + 28, Value) Else Slots.WriteSlot(Slot + 28, 0)
        If Key(Keys.D0) Then Slots.WriteSlot(Slot + 29, Value) Else Slots.WriteSlot(Slot + 29, 0)

        ' The bottom letter row and three punctuation keys fill offsets 30 to 39. This gives a
        ' span of 40 consecutive slots from the base.
        If Key(Keys.Z) Then Slots.WriteSlot(Slot + 30, Value) Else Slots.WriteSlot(Slot + 30, 0)
        If Key(Keys.X) Then Slots.WriteSlot(Slot + 31, Value) Else Slots.WriteSlot(Slot + 31, 0)
        If Key(Keys.C) Then Slots.WriteSlot(Slot + 32, Value) Else Slots.WriteSlot(Slot + 32, 0)
        If Key(Keys.V) Then Slots.WriteSlot(Slot + 33, Value) Else Slots.WriteSlot(Slot + 33, 0)
        If Key(Keys.B) Then Slots.WriteSlot(Slot + 34, Value) Else Slots.WriteSlot(Slot + 34, 0)
        If Key(Keys.N) Then Slots.WriteSlot(Slot + 35, Value) Else Slots.WriteSlot(Slot + 35, 0)
        If Key(Keys.M) Then Slots.WriteSlot(Slot + 36, Value) Else Slots.WriteSlot(Slot + 36, 0)
        If Key(Keys.Oemcomma) Then Slots.WriteSlot(Slot + 37, Value) Else Slots.WriteSlot(Slot + 37, 0)
        If Key(Keys.OemPeriod) Then Slots.WriteSlot(Slot + 38, Value) Else Slots.WriteSlot(Slot + 38, 0)
        If Key(Keys.OemMinus) Then Slots.WriteSlot(Slot + 39, Value) Else Slots.WriteSlot(Slot + 39, 0)

        ' Arrow slots are absolute and do not move with the octave. The arrow writes come last, so
        ' if an arrow slot equals a key slot, or two arrow slots are equal, the later write wins
        ' on each tick.
        If Key(Keys.Up) Then Slots.WriteSlot(ArrowUpSlot, Value) Else Slots.WriteSlot(ArrowUpSlot, 0)
        If Key(Keys.Down) Then Slots.WriteSlot(ArrowDownSlot, Value) Else Slots.WriteSlot(ArrowDownSlot, 0)
        If Key(Keys.Left) Then Slots.WriteSlot(ArrowLeftSlot, Value) Else Slots.WriteSlot(ArrowLeftSlot, 0)
        If Key(Keys.Right) Then Slots.WriteSlot(ArrowRightSlot, Value) Else Slots.WriteSlot(ArrowRightSlot, 0)
    End Sub


    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    End Sub


    ' =============================================================================================================
    '   TOOLTIPS
    ' =============================================================================================================

    Private ttp1 As ToolTip

    Private Sub ToolTips_Init()
        ttp1 = New System.Windows.Forms.ToolTip
        ' ShowAlways lets the hints appear even when the form is not the active window.
        ttp1.ShowAlways = True
        ttp1.UseAnimation = True
        ttp1.UseFading = True
        ttp1.IsBalloon = True
        ' Balloon hints stay up for 32700 ms, appear after 700 ms, and reappear 500 ms after
        ' moving between boxes.
        ttp1.AutoPopDelay = 32700
        ttp1.InitialDelay = 700
        ttp1.ReshowDelay = 500

        ttp1.SetToolTip(txt_FirstKeySlot, " First key slot" & vbCrLf & _
                                          " - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - -" & vbCrLf & _
                                          " The number of the first slot starting from the key ""A""." & vbCrLf & _
                                          " 20 consecutive slots.")

        ttp1.SetToolTip(txt_ArrowUpSlot, " Arrow up slot" & vbCrLf & _
                                         " - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - -" & vbCrLf & _
                                         " .")

        ttp1.SetToolTip(txt_ArrowDownSlot, " Arrow down slot" & vbCrLf & _
                                           " - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - -" & vbCrLf & _
                                           " .")

        ttp1.SetToolTip(txt_ArrowLeftSlot, " Arrow left slot" & vbCrLf & _
                                           " - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - -" & vbCrLf & _
                                           " .")

        ttp1.SetToolTip(txt_ArrowRightSlot, " Arrow right slot" & vbCrLf & _
                                            " - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - -" & vbCrLf & _
                                            " .")

        ttp1.SetToolTip(txt_Velocity, " Velocity" & vbCrLf & _
                                      " - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - -" & vbCrLf & _
                                      " The velocity (0 to 127 musical translated to 0 to 1000 in the slots)")

        ttp1.SetToolTip(txt_Octave, " Octave" & vbCrLf & _
                                    " - - - - - - - - - - - - - - - - - - - - - - - - - - - - - - -" & vbCrLf & _
                                    " Octave zero translates slots UP by 60 places." & vbCrLf & _
                                    " Use a value of -5 to associate the key ""A"" to the first slot.")

    End Sub

    Private Sub controls_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_FirstKeySlot.MouseEnter, txt_ArrowUpSlot.MouseEnter, txt_ArrowDownSlot.MouseEnter, txt_ArrowLeftSlot.MouseEnter, txt_ArrowRightSlot.MouseEnter, txt_Velocity.MouseEnter, txt_Octave.MouseEnter
        ' Switching Active off and back on resets the tooltip's state, so the balloon can show
        ' again each time the pointer enters a box. This handler has no flag check and relies on
        ' ttp1 being created at the start of Form1_Load.
        ttp1.Active = False
        ttp1.Active = True
    End Sub


End Class
