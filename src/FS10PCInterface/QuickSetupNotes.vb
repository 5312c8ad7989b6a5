' Shows a fixed page of Quick Setup Mode instructions for the FS10 device and offers two ways to
' leave it. When the form loads, one long concatenated string is written into TextBox1, so its
' contents are rebuilt on every load. One button returns the user to MainForm and disposes this
' form along with QuickSetupForm and QuickSetupAdvanced. The other disposes only this form and
' leaves the rest of the setup forms in place. No state is shared between the handlers apart from
' those named forms.
Namespace FS10PCInterface
''' <summary>
''' Read-only help window. It does no device communication, and none of its handlers read or write
''' any setting; it only shows text and changes which forms are open.
''' </summary>
Public Class QuickSetupNotes


    ''' <summary>
    ''' Leaves the Quick Setup flow entirely. The calls dispose forms that are not this one, so they
    ''' also close windows opened elsewhere in the program, whether or not they are currently
    ''' visible.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' MainForm is shown before anything is disposed. If every open form were disposed first,
        ' an application set to exit when its last form closes could end before the main window
        ' reappeared.
        MainForm.Show()
        ' Disposing a form closes its window and releases its handle, so any unsaved input on
        ' QuickSetupForm is lost here.
        QuickSetupForm.Dispose()
        QuickSetupAdvanced.Dispose()
        ' This form is disposed last so the statements above still run while its handler is
        ' active; anything placed after this line would run on a disposed form.
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' Closes only this notes window, leaving any other Quick Setup forms open so the user can
    ''' continue where they were.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Dispose rather than Hide means a later visit builds a fresh form and runs the Load
        ' handler again.
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Fills the instruction text each time the form loads. Any text typed into TextBox1 is
    ''' overwritten on the next load.
    ''' </summary>
    Private Sub QuickSetupNotes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The text is one expression joined with & and continued across lines with underscores, so
        ' a missing & or _ at a line end breaks the whole statement. Each vbCrLf forces a line
        ' break, and three in a row leave blank lines that separate the sections. The breaks only
        ' show as separate lines if TextBox1 is multiline; otherwise the text appears on one
        ' scrolling line. The leading spaces on the title line roughly center it in the box. The
        ' numbers inside, such as the 5 times and 1.5 times span factors, the 30% or 70% trip
        ' point and the 5% steps, are description only: nothing in this program reads or enforces
        ' them, so changing device behavior elsewhere means editing this text by hand.
        TextBox1.Text = "                       Quick Setup Mode" & vbCrLf & vbCrLf & vbCrLf & "Single button operation may be used in:" & vbCrLf & _
        "   Mode A) to Capture Trip Point (and set default Zero & Span)" & vbCrLf & "   OR" & vbCrLf & "   Mode B) to Capture Zero and Span (and set default trip point)" & vbCrLf & _
        "Establishing the default Failsafe and fine tune adjustment of the trip point are also settable within either mode." & vbCrLf & vbCrLf & _
        "Either(Mode)" & vbCrLf & " -  (MINUS) Button represents Bank 1 (low heater setting) - Gas and low velocity liquids" & vbCrLf & " +  (PLUS) Button represents Bank 3 (50% greater heater setting) - liquids and high velocity gas" & vbCrLf & _
        "Press and hold either (–) MINUS button or (+) PLUS button continuously.  " & vbCrLf & vbCrLf & vbCrLf & _
        "Mode A: Capture Trip Point + Set Default Zero & Full Scale" & vbCrLf & vbCrLf & _
        "After 6 seconds, every other LED will blink, indicating you have entered the capture trip point mode.  If desired, release button to enter this setup option. LED’s will blink quicker to acknowledge Capture Trip Pont ready." & vbCrLf & _
        "Throttle flow rate to where desired trip point is to be set. Wait at least 30 seconds to assure unit has stable signal." & vbCrLf & vbCrLf & _
        "Momentarily Press (-) minus button (failsafe low) or (+) plus button (failsafe high), to capture trip point and exit. " & vbCrLf & _
        "   Failsafe exit low (-) minus: Span will be set at 5 times trip point value" & vbCrLf & "       Zero will be set at 1/5 trip point value" & vbCrLf & _
        "   Failsafe exit high (+) plus): Span will be set at 1.5 times trip point value" & vbCrLf & "       Zero will be set at 1/10 trip point value " & vbCrLf & _
        "Unit will pause for 5 seconds then return to normal operating mode." & vbCrLf & "Immediately after exiting from this mode, the LED representing the trip point blinks rapidly for 5 seconds.  During this time the user can increment or decrement the trip point setting in 5% intervals of the newly established span using the + and - buttons.  After 5 seconds from the last press, the unit reverts to normal operating conditions and the trip point blinks normally in its new location (if moved)." & vbCrLf _
        & vbCrLf & vbCrLf & "Mode B: Capture Zero and Span + Set Default Trip Point" & vbCrLf & vbCrLf & _
        "If Mode A is not selected (button not released), after 10 seconds LED pattern will change to LED’s sequencing down from 3 to 1 and LED’s 7 to 10 sequencing up, indicating Mode B. Release button to enter into this setup option. The FS10A is now cued to remember the lowest and highest flow signal it sees while in this mode. " & vbCrLf & _
        "Adjust high flow to represent span setting and low flow (or no flow) to represent the zero. " & vbCrLf & _
        "Momentarily Press (–) minus button [failsafe low] or (+) plus button [failsafe high] to exit. " & vbCrLf & _
        "Unit will save lowest and highest flow it sampled (zero and full scale) and set the trip point to 30% of that span. " & vbCrLf & _
        "Immediately upon exiting from this mode, the LED representing the default trip point (30% Failsafe Low or 70% Failsafe High) blinks rapidly for 5 seconds.  During this time the user can increment or decrement the trip point setting in 5% intervals of the newly established span using the (+) and (-) buttons.  After 5 seconds from the last button press, the unit reverts to normal operating conditions and the trip point flashes normally in its new location (if moved)." & vbCrLf & _
        "NOTE: Unit will remain in learning mode indefinitely until either button is pressed momentarily." & vbCrLf & vbCrLf & _
        "In all cases above, successful entry will be acknowledged with first and last LED alternating and trip point LED blinking a couple of seconds before going into normal operating mode.  " & vbCrLf & vbCrLf & _
        "A minimum span setting of 2% in gas (- button) or 0.05% in liquid (+ button) is required to save new parameters. If minimum span is not reached, the first two, middle two and last two LEDs will flash (3 seconds); indicating an error and unit will resume the last operation without saving new parameters." & vbCrLf & vbCrLf & vbCrLf & _
        "Definition of failsafe parameters upon exiting" & vbCrLf & _
        "(-) minus button exit = low flow alarm = Failsafe low" & vbCrLf & _
        "Relay polarity = 1 (Relay energized above the trip point)" & vbCrLf & _
        "Hysteresis position = 1 (Reset above the trip point)" & vbCrLf & _
        "NAMUR fault = 1 (Fault low; Analog Output drives to <3.6mA), relay drives to failsafe position" & vbCrLf & _
        "(+) plus button exit = high flow alarm = Failsafe high" & vbCrLf & _
        "Relay polarity = 0 (Relay energized below the trip point)" & vbCrLf & _
        "Hysteresis position = 0 (Reset below the trip point)" & vbCrLf & _
        "NAMUR fault = 2 (Fault high; Analog Output drives to >21mA), relay drives to failsafe position" & vbCrLf & vbCrLf & vbCrLf & _
        "These default parameters may be changed through the PC interface program or factory setup by completing the Application Data Sheet (ADS) at time of order." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
        "Setup Recommendations" & vbCrLf & vbCrLf & _
        "Mode A: Capture Trip Point + Set Default Zero & Full Scale" & vbCrLf & _
        "If only a zero flow can be simulated, set flow to zero flow (if liquid, make sure line is full).  Then enter into Mode A to capture trip point at no flow.  Immediately after exiting, momentarily press the (+) button to increment the trip point in 5% steps to set the actual trip above the actual no flow reading." & vbCrLf & _
        "If throttling the flow is not possible and the switch can only be set under normal flow conditions, set the trip-point at this normal flow, then momentarily press the (-) button just after exiting a number of times, decrementing to an alarm point well below the normal flow. Each press of the (-) button lowers the trip point approximately 5%.  After 5 seconds the FS10 returns to normal operating mode with new settings in place." & vbCrLf & vbCrLf & _
        "Mode B: Capture Zero and Span + Set Default Trip Point" & vbCrLf & _
        "        Gas(applications)" & vbCrLf & _
         "The high flow limit or span setting is normally the most difficult to stabilize in a gas application, therefore simulating the desired high flow rate at normal process conditions and allowing it to stabilize before entering into the QSM is recommended.   Using in-line valves or other throttling means, establish the desired full scale flow rate and allow system to stabilize.  Now enter into QSM 2. TheFS10 will immediately capture this high flow signal. Then slowly throttle the flow down until the zero flow setting is reached (i.e. valve closed, no flow).  Allow to stabilize, then momentarily press appropriate failsafe button to save parameters and return to normal operating mode with the new scaled operating range established." & vbCrLf & "NOTE:  If utilization of the 4-20mA output is desired, creating a zero offset will significantly improve the linearization of that output.  i.e., instead of scaling between 0 and 10 SCFH (0 to 5000 cc/min), establish the zero and span from 1 to 10 SCFH (500 to 5000 cc/min).  This method will also yield a more accurate representation for the trip point, set at 30% (or 70%) of the span by default." & vbCrLf & _
         "        Liquid(applications)" & vbCrLf & _
         "To optimize the performance of the FS10A in liquids, it is critical to establish a stable zero setting under a packed line condition.  It is recommend the FS10A be operating and allowed to come to equilibrium with a downstream valve closed and the line completely filled with the process fluid and no flow.  At this point, enter into QSM 2. TheFS10 will immediately capture this low flow signal. Then slowly open the downstream valve to allow flow up to the maximum span desired.  Momentarily press appropriate failsafe button to save parameters and return to normal operating mode with the new scaled operating range established." & vbCrLf & _
         "In some cases the high liquid flow signal will saturate before reaching the high flow that is simulated. The FS10A will save the highest value it is capable of sensing in that application and use it as the high end limit.  " & vbCrLf & vbCrLf & _
         "        Trip(Point)" & vbCrLf & _
         "By factory default, the trip-point is set to 30% (Failsafe Low) or 70% (Failsafe High) of the established span when exiting the Quick Setup Mode.  This may be adjusted in 5% increments in the field within 5 seconds of exiting per above instructions.  Alternatively, the QSM factory trip-point default of 30% (or 70%) of span may be changed using the PC interface program before entering into the QSM.  Selecting the factory setup option at time of order by completing the Application Data Sheet (ADS) will also permit designating an alternative customer desired default value at the factory.  Note, this value is always a % of the established span and alters any previous trip point that may have been attained on a previous setup." & vbCrLf & vbCrLf & _
         "The 4-20mA output and relay trip continues to operate at the previously set range while in the Quick Setup Mode."
    End Sub
End Class
End Namespace
