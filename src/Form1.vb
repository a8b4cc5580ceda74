''' <summary>
''' Simulates tuning a resonant circuit. Clicks on a drawn knob step a position counter, and each
''' step moves a red marker around the knob, sets the media player's volume, and redraws a resonance
''' curve and three blue sine waves whose height follows the step. The fields are shared state: ipos
''' holds the step, while amplalt and avorher keep the last drawn heights so the next click can
''' paint the old figures over in white before drawing new ones. The click handler must erase before
''' it calls Punkt, because the erase routines read ipos and the stored heights before Punkt changes
''' them. Every figure is drawn directly with a Graphics from CreateGraphics. The Start button
''' starts the stream and draws the fixed knob and axes, and the other buttons show help, stop
''' playback or close the form.
''' </summary>
Public Class Form1
    Dim alf, x, y As Single
    Dim i As Integer
    Const Pi As Double = 3.1415926
    Dim anzahlL As Integer = 0
    Dim anzahlLs As String
    Dim anzahlR As Integer = 0
    Dim anzahlRs As String

    Dim posx As Int16 = 100
    Dim posy As Int16 = 140


    ''' <summary>
    ''' Current knob step. It starts at 0, so no step is marked until the first click, and the click
    ''' handler keeps it between 1 and 13.
    ''' </summary>
    Dim ipos As Int16 = 0
    ''' <summary>
    ''' Top-left reference point of the knob in form pixels. It is used both for drawing the knob
    ''' and for the click hit test.
    ''' </summary>
    Dim ortx As Int16 = 600
    Dim orty As Int16 = 520
    ''' <summary>
    ''' Origin of the resonance curve plot. Curve heights are subtracted from ortyk because screen y
    ''' grows downward.
    ''' </summary>
    Dim ortxk As Integer = 600
    Dim ortyk As Integer = 200
    ''' <summary>
    ''' Peak height in pixels of the resonance curve for the current step, from a table that peaks
    ''' at step 7.
    ''' </summary>
    Dim ampl As Integer
    ''' <summary>
    ''' Height of the curve last drawn, kept so reskurvealt can overdraw exactly the same dots in
    ''' white on the next click.
    ''' </summary>
    Dim amplalt As Integer
    Dim a As Integer
    ''' <summary>
    ''' Amplitude of the blue waves last drawn, passed to Volumealt on the next click so the old
    ''' waves are erased before new ones appear.
    ''' </summary>
    Dim avorher As Integer
    Dim ymaus As Integer
    Dim xmaus As Integer
    ''' <summary>
    ''' Diameter in pixels of the step marker dots. The rp declared inside reskurve and reskurvealt
    ''' is a separate local counter.
    ''' </summary>
    Dim rp As Integer = 10
    ''' <summary>
    ''' Running value of the curve recurrence. It is shared by reskurve and reskurvealt, and each of
    ''' them resets it to 1 before use.
    ''' </summary>
    Dim y2 As Double
    Dim y3 As Single
    Private Declare Function GetKeyState Lib "user32" (ByVal nVirtKey As Short) As Integer

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label4.Visible = False

    End Sub

    ''' <summary>
    ''' Start button: starts the stream at low volume and draws the static parts of the scene, the
    ''' knob and the axis lines.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Label4.Visible = True
        Label4.Text = "Abstimmung über re/li-Maus-Klick auf dem grauen Drehknopf"
        Me.AxWindowsMediaPlayer1.URL = "http://stream.sender.example/sender.mp3"
        Me.AxWindowsMediaPlayer1.settings.volume = 5

        Dim PenBlack As New Pen(System.Drawing.Color.Black, 1)
        Dim PenX As New Pen(System.Drawing.Color.Black, 4)
        Dim Pen4 As New Pen(System.Drawing.Color.Black, 2)
        Dim gr As Graphics = Me.CreateGraphics
        Dim r As New Rectangle

        ' Outer 102 px ring of the knob, with its top-left corner at (600, 470).
        r.X = ortx
        r.Y = orty - 50
        r.Width = 102
        r.Height = 102
        gr.DrawEllipse(PenBlack, r)

        r.X = ortx + 24
        r.Y = orty - 24
        r.Width = 85
        r.Height = 85
        Dim myBrush As New System.Drawing.SolidBrush(Color.Gray)
        ' Gray 80 px disc, then a dark gray 60 px disc offset 10 px inward so both are concentric
        ' with the ring.
        gr.FillEllipse(myBrush, ortx + 11, orty - 38, 80, 80)
        Dim myBrush2 As New System.Drawing.SolidBrush(Color.DarkGray)
        gr.FillEllipse(myBrush2, ortx + 11 + 10, orty - 38 + 10, 60, 60)
        gr.DrawLine(PenX, 220, 400, 220, 520)
        gr.DrawLine(PenX, 219, 520, 300, 520)
        gr.DrawLine(PenX, 400, 520, 600, 520)
        gr.DrawLine(Pen4, 650, 450, 650, 460)
    End Sub

    ''' <summary>
    ''' Every click first erases the previous curve and waves, but it redraws them only when the
    ''' click lands on the knob. A click elsewhere leaves both plots blank.
    ''' </summary>
    Private Sub Form1_MouseClick(sender As Object, e As MouseEventArgs) Handles MyBase.MouseClick
        Label4.Visible = False
        Label1.Visible = True
        Label2.Visible = True
        ' The erase calls must run before ipos changes, because reskurvealt picks the apex dot
        ' offset from ipos, and the white dots must cover the red ones exactly.
        Volumealt(avorher)
        reskurvealt(ortxk, ortyk, amplalt)
        ' The mouse position is taken from the cursor relative to the form's outer corner, not
        ' from e.Location. The hit area therefore includes the title bar and border offset.
        xmaus = Cursor.Position.X - Me.Location.X
        ymaus = Cursor.Position.Y - Me.Location.Y
        ' Hit box from x 601 to 699 and y 521 to 619, measured in those window-relative
        ' coordinates.
        If xmaus > ortx And xmaus < ortx + 100 Then
            If ymaus > orty And ymaus < orty + 100 Then
                ' A right click advances the step and a left click steps back. Each is clamped, so
                ' repeated clicks at either end redraw the same step.
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    ipos += 1
                    If ipos > 13 Then
                        ipos = 13
                    End If
                    Punkt()
                ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
                    ipos -= 1
                    If ipos < 1 Then
                        ipos = 1
                    End If
                    Punkt()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Draws the marker for ipos, sets the volume and amplitudes for that step, and redraws the
    ''' plots. Each branch paints the current dot red and paints the dots of both neighbouring steps
    ''' white, which erases the old marker whichever way the knob turned.
    ''' </summary>
    Sub Punkt()
        Dim gr1 As Graphics = Me.CreateGraphics
        Dim myBrush As New System.Drawing.SolidBrush(Color.Red)
        Dim myBrush2 As New System.Drawing.SolidBrush(Color.White)

        ' Playback is paused while the volume changes and resumed inside each step branch. For
        ' steps above 13 it stays paused.
        AxWindowsMediaPlayer1.Ctlcontrols.pause()
        If ipos = 1 Then
            gr1.FillEllipse(myBrush, ortx + 1, orty + 1, rp, rp)

            gr1.FillEllipse(myBrush2, ortx + 2, orty - 12, rp, rp)
            ' Volume by step: 5, 25, 35, 45, 55, 65, 70, 65, 55, 45, 35, 25, 5.
            AxWindowsMediaPlayer1.settings.volume = 5
            AxWindowsMediaPlayer1.Ctlcontrols.play()

        End If
        If ipos = 2 Then
            gr1.FillEllipse(myBrush, ortx + 2, orty - 12, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 1, orty + 1, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 5, orty - 22, rp, rp)
            AxWindowsMediaPlayer1.settings.volume = 25
            AxWindowsMediaPlayer1.Ctlcontrols.play()
        End If

        If ipos = 3 Then
            gr1.FillEllipse(myBrush, ortx + 5, orty - 22, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 2, orty - 12, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 11, orty - 33, rp, rp)
            AxWindowsMediaPlayer1.settings.volume = 35
            AxWindowsMediaPlayer1.Ctlcontrols.play()
        End If

        If ipos = 4 Then
            gr1.FillEllipse(myBrush, ortx + 11, orty - 33, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 5, orty - 22, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 19, orty - 42, rp, rp)
            AxWindowsMediaPlayer1.settings.volume = 45
            AxWindowsMediaPlayer1.Ctlcontrols.play()
        End If

        If ipos = 5 Then
            gr1.FillEllipse(myBrush, ortx + 19, orty - 42, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 11, orty - 33, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 30, orty - 48, rp, rp)
            AxWindowsMediaPlayer1.settings.volume = 55
            AxWindowsMediaPlayer1.Ctlcontrols.play()
        End If


        If ipos = 6 Then
            gr1.FillEllipse(myBrush, ortx + 30, orty - 48, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 19, orty - 42, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 44, orty - 49, rp, rp)
            AxWindowsMediaPlayer1.settings.volume = 65
            AxWindowsMediaPlayer1.Ctlcontrols.play()
        End If

        If ipos = 7 Then
            gr1.FillEllipse(myBrush, ortx + 44, orty - 49, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 30, orty - 48, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 57, orty - 49, rp, rp)
            AxWindowsMediaPlayer1.settings.volume = 70
            AxWindowsMediaPlayer1.Ctlcontrols.play()
        End If

        If ipos = 8 Then
            gr1.FillEllipse(myBrush, ortx + 57, orty - 49, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 44, orty - 49, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 70, orty - 44, rp, rp)
            AxWindowsMediaPlayer1.settings.volume = 65
            AxWindowsMediaPlayer1.Ctlcontrols.play()
        End If

        If ipos = 9 Then
            gr1.FillEllipse(myBrush, ortx + 70, orty - 44, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 57, orty - 49, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 80, orty - 33, rp, rp)
            AxWindowsMediaPlayer1.settings.volume = 55
            AxWindowsMediaPlayer1.Ctlcontrols.play()
        End If

        If ipos = 10 Then
            gr1.FillEllipse(myBrush, ortx + 80, orty - 33, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 70, orty - 44, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 87, orty - 22, rp, rp)
            AxWindowsMediaPlayer1.settings.volume = 45
            AxWindowsMediaPlayer1.Ctlcontrols.play()
        End If

        If ipos = 11 Then
            gr1.FillEllipse(myBrush, ortx + 87, orty - 22, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 80, orty - 33, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 89, orty - 12, rp, rp)
            AxWindowsMediaPlayer1.settings.volume = 35
            AxWindowsMediaPlayer1.Ctlcontrols.play()
        End If

        If ipos = 12 Then
            gr1.FillEllipse(myBrush, ortx + 89, orty - 12, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 87, orty - 22, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 90, orty, rp, rp)
            AxWindowsMediaPlayer1.settings.volume = 25
            AxWindowsMediaPlayer1.Ctlcontrols.play()
        End If

        If ipos = 13 Then
            gr1.FillEllipse(myBrush, ortx + 90, orty, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 89, orty - 12, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 87, orty + 12, rp, rp)
            AxWindowsMediaPlayer1.settings.volume = 5
            AxWindowsMediaPlayer1.Ctlcontrols.play()
        End If

        ' Steps 14 to 23 continue the marker path around the lower half of the knob, but they set
        ' no volume and no amplitude.
        If ipos = 14 Then
            gr1.FillEllipse(myBrush, ortx + 87, orty + 12, rp, rp)

            gr1.FillEllipse(myBrush2, ortx + 90, orty, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 82, orty + 22, rp, rp)

        End If
        If ipos = 15 Then
            gr1.FillEllipse(myBrush, ortx + 82, orty + 22, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 87, orty + 12, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 75, orty + 30, rp, rp)
        End If
        If ipos = 16 Then
            gr1.FillEllipse(myBrush, ortx + 75, orty + 30, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 82, orty + 22, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 66, orty + 37, rp, rp)
        End If

        If ipos = 17 Then
            gr1.FillEllipse(myBrush, ortx + 66, orty + 37, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 75, orty + 30, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 55, orty + 40, rp, rp)
        End If


        If ipos = 18 Then

            gr1.FillEllipse(myBrush, ortx + 55, orty + 40, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 66, orty + 37, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 44, orty + 40, rp, rp)
        End If

        If ipos = 19 Then
            gr1.FillEllipse(myBrush, ortx + 44, orty + 40, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 55, orty + 40, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 32, orty + 38, rp, rp)
        End If

        If ipos = 20 Then
            gr1.FillEllipse(myBrush, ortx + 32, orty + 38, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 44, orty + 40, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 22, orty + 34, rp, rp)
        End If

        If ipos = 21 Then
            gr1.FillEllipse(myBrush, ortx + 22, orty + 34, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 32, orty + 38, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 10, orty + 26, rp, rp)
        End If

        If ipos = 22 Then
            gr1.FillEllipse(myBrush, ortx + 10, orty + 26, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 22, orty + 34, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 4, orty + 13, rp, rp)
        End If

        If ipos = 23 Then
            gr1.FillEllipse(myBrush, ortx + 4, orty + 13, rp, rp)
            gr1.FillEllipse(myBrush2, ortx + 10, orty + 26, rp, rp)
        End If
        ' Amplitude table for steps 1 to 13: it rises from 20 to 100 at step 7 and falls back
        ' symmetrically. For example, step 10 gives 65.
        If ipos = 1 Then
            ampl = 20
        End If
        If ipos = 2 Then
            ampl = 35
        End If
        If ipos = 3 Then
            ampl = 50
        End If
        If ipos = 4 Then
            ampl = 65
        End If
        If ipos = 5 Then
            ampl = 80
        End If
        If ipos = 6 Then
            ampl = 90
        End If
        If ipos = 7 Then
            ampl = 100
        End If
        If ipos = 8 Then
            ampl = 90
        End If
        If ipos = 9 Then
            ampl = 80
        End If
        If ipos = 10 Then
            ampl = 65
        End If
        If ipos = 11 Then
            ampl = 50
        End If
        If ipos = 12 Then
            ampl = 35
        End If
        If ipos = 13 Then
            ampl = 20
        End If

        ' Same table as ampl, but this value sets the blue wave height in Volume.
        If ipos = 1 Then
            a = 20
        End If
        If ipos = 2 Then
            a = 35
        End If
        If ipos = 3 Then
            a = 50
        End If
        If ipos = 4 Then
            a = 65
        End If
        If ipos = 5 Then
            a = 80
        End If
        If ipos = 6 Then
            a = 90
        End If
        If ipos = 7 Then
            a = 100
        End If
        If ipos = 8 Then
            a = 90
        End If
        If ipos = 9 Then
            a = 80
        End If
        If ipos = 10 Then
            a = 65
        End If
        If ipos = 11 Then
            a = 50
        End If
        If ipos = 12 Then
            a = 35
        End If
        If ipos = 13 Then
            a = 20
        End If

        ' Store the heights now so the next click can erase exactly what is about to be drawn.
        amplalt = ampl
        avorher = a
        reskurve(ortxk, ortyk, ampl)
        Volume(a)
        gr1.Dispose()
        myBrush.Dispose()
        myBrush2.Dispose()
    End Sub
    ''' <summary>
    ''' Draws the axes, then 18 red dots forming a symmetric resonance peak whose top height
    ''' approaches ampl, plus one apex dot at ortxk + 90.
    ''' </summary>
    Sub reskurve(ortxk As Integer, ortyk As Integer, ampl As Integer)
        Dim gr As Graphics = Me.CreateGraphics
        Dim myBrush As New System.Drawing.SolidBrush(Color.Red)
        Dim z As Single    'z:Waagrecht
        Dim rp As Integer
        Dim Pen As New Pen(System.Drawing.Color.Black)

        gr.DrawLine(Pen, ortxk - 10, ortyk + 5, ortxk - 10, ortyk - 120)
        gr.DrawLine(Pen, ortxk - 10, ortyk + 5, ortxk + 200, ortyk + 5)

        ' Start value of the recurrence: 1 divided by 57.3 is about one degree in radians.
        y2 = 1
        rp = 9   'Zähler rückwärts
        ' Each pass computes y2 = sin(y2 / 57.3) * ampl and then adds 0.5 for the next pass. For
        ' ampl 100 the rounded heights run 2, 4, 8, 14 and keep growing until the sine saturates
        ' near ampl. For ampl 20 the factor is below 1, so heights stay near 0 and the curve is
        ' flat.
        While (z < 9)
            y2 = y2 / 57.3  'nötig wegen Winkeltransformation
            'Punkte in Abstand von 1 auf Linie bei x
            y2 = Math.Sin(y2)
            y2 = y2 * ampl
            y3 = CInt(y2)
            gr.FillEllipse(myBrush, ortxk + 10 * z, ortyk - y3, 4, 4)
            ' Mirror dot: rp counts 9 down to 1, so the right half runs from ortxk + 180 back to
            ' ortxk + 100, matching the left half, which runs from ortxk to ortxk + 80.
            gr.FillEllipse(myBrush, ortxk + 90 + 10 * rp, ortyk - y3, 4, 4)
            z = z + 1
            y2 = y2 + 0.5
            rp = rp - 1
        End While
        ' The apex dot sits a few pixels above the last computed height. The offset per step is
        ' fixed by this table and must match the one in reskurvealt.
        If ipos = 1 Then
            gr.FillEllipse(myBrush, ortxk + 90, ortyk - y3 - 5, 4, 4)
        End If
        If ipos = 2 Then
            gr.FillEllipse(myBrush, ortxk + 90, ortyk - y3 - 6, 4, 4)
        End If
        If ipos = 3 Then
            gr.FillEllipse(myBrush, ortxk + 90, ortyk - y3 - 7, 4, 4)
        End If
        If ipos = 4 Then
            gr.FillEllipse(myBrush, ortxk + 90, ortyk - y3 - 8, 4, 4)
        End If
        If ipos = 5 Then
            gr.FillEllipse(myBrush, ortxk + 90, ortyk - y3 - 7, 4, 4)
        End If
        If ipos = 6 Then
            gr.FillEllipse(myBrush, ortxk + 90, ortyk - y3 - 8, 4, 4)
        End If
        If ipos = 7 Then
            gr.FillEllipse(myBrush, ortxk + 90, ortyk - y3 - 3, 4, 4)
        End If
        If ipos = 8 Then
            gr.FillEllipse(myBrush, ortxk + 90, ortyk - y3 - 3, 4, 4)
        End If
        If ipos = 9 Then
            gr.FillEllipse(myBrush, ortxk + 90, ortyk - y3 - 8, 4, 4)
        End If
        If ipos = 10 Then
            gr.FillEllipse(myBrush, ortxk + 90, ortyk - y3 - 7, 4, 4)
        End If
        If ipos = 11 Then
            gr.FillEllipse(myBrush, ortxk + 90, ortyk - y3 - 8, 4, 4)
        End If
        If ipos = 12 Then
            gr.FillEllipse(myBrush, ortxk + 90, ortyk - y3 - 7, 4, 4)
        End If
        If ipos = 13 Then
            gr.FillEllipse(myBrush, ortxk + 90, ortyk - y3 - 5, 4, 4)
        End If
        gr.Dispose()
        myBrush.Dispose()
        Pen.Dispose()

    End Sub
    ''' <summary>
    ''' Repeats the reskurve computation with the previous height and a white brush, so every dot
    ''' lands on the same pixel as before and is covered. On the first click amplalt is 0 and ipos
    ''' is 0, so only baseline dots are painted and no apex dot is drawn.
    ''' </summary>
    Sub reskurvealt(ortxk As Integer, ortyk As Integer, amplalt As Integer)
        Dim gr As Graphics = Me.CreateGraphics
        Dim myBrush2 As New System.Drawing.SolidBrush(Color.White)

        Dim z As Single    'z:Waagrecht
        Dim rp As Integer

        y2 = 1
        rp = 9   'Zähler rückwärts
        While (z < 9)
            y2 = y2 / 57.3  'nötig wegen Winkeltransformation
            'Punkte in Abstand von 1 auf Linie bei x
            y2 = Math.Sin(y2)
            y2 = y2 * amplalt
            y3 = CInt(y2)
            gr.FillEllipse(myBrush2, ortxk + 10 * z, ortyk - y3, 4, 4)
            gr.FillEllipse(myBrush2, ortxk + 90 + 10 * rp, ortyk - y3, 4, 4)
            z = z + 1
            y2 = y2 + 0.5
            rp = rp - 1
        End While

        ' The apex offsets must stay identical to those in reskurve, or the old apex dot is left
        ' on screen.
        If ipos = 1 Then
            gr.FillEllipse(myBrush2, ortxk + 90, ortyk - y3 - 5, 4, 4)
        End If
        If ipos = 2 Then
            gr.FillEllipse(myBrush2, ortxk + 90, ortyk - y3 - 6, 4, 4)
        End If
        If ipos = 3 Then
            gr.FillEllipse(myBrush2, ortxk + 90, ortyk - y3 - 7, 4, 4)
        End If
        If ipos = 4 Then
            gr.FillEllipse(myBrush2, ortxk + 90, ortyk - y3 - 8, 4, 4)
        End If
        If ipos = 5 Then
            gr.FillEllipse(myBrush2, ortxk + 90, ortyk - y3 - 7, 4, 4)
        End If
        If ipos = 6 Then
            gr.FillEllipse(myBrush2, ortxk + 90, ortyk - y3 - 8, 4, 4)
        End If
        If ipos = 7 Then
            gr.FillEllipse(myBrush2, ortxk + 90, ortyk - y3 - 3, 4, 4)
        End If
        If ipos = 8 Then
            gr.FillEllipse(myBrush2, ortxk + 90, ortyk - y3 - 3, 4, 4)
        End If
        If ipos = 9 Then
            gr.FillEllipse(myBrush2, ortxk + 90, ortyk - y3 - 8, 4, 4)
        End If
        If ipos = 10 Then
            gr.FillEllipse(myBrush2, ortxk + 90, ortyk - y3 - 7, 4, 4)
        End If
        If ipos = 11 Then
            gr.FillEllipse(myBrush2, ortxk + 90, ortyk - y3 - 8, 4, 4)
        End If
        If ipos = 12 Then
            gr.FillEllipse(myBrush2, ortxk + 90, ortyk - y3 - 7, 4, 4)
        End If
        If ipos = 13 Then
            gr.FillEllipse(myBrush2, ortxk + 90, ortyk - y3 - 5, 4, 4)
        End If
        gr.Dispose()
        myBrush2.Dispose()

    End Sub

    ''' <summary>
    ''' Help message explaining the controls: right click turns the knob right, left click turns it
    ''' left, the cursor must stay on the knob, and the amplitude is highest at resonance.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        MsgBox("Eine Animation zur Resonanz eines Schwingkreises.

Drücke auf Start und es zeigt sich der Abstimmknopf für die Frequenz.
Mit der rechten Maustaste dreht er sich rechts. Mit der linken Maustaste schrittweise links. 
Du musst aber mit dem Mauszeiger(Cursor) auf dem Knopf bleiben!
Bei Resonanz (Abstimmung auf den Sender) ist die Amplitude am höchsten. 
Die blauen Kurven sollen die Lautstärke darstellen.
")

    End Sub

    ''' <summary>
    ''' Stops playback without clearing the drawings.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
    End Sub

    ''' <summary>
    ''' Draws three full sine periods side by side, each 36 px wide because x advances by i / 10
    ''' over 360 degrees. They start at x 550, 586 and 622, so together they span 108 px around the
    ''' baseline y = 320. The Double coordinates are converted to Integer when each Point is built.
    ''' </summary>
    Private Sub Volume(a As Integer)
        Dim gr As Graphics = Me.CreateGraphics
        Dim myPen As New Pen(System.Drawing.Color.Blue, 2)
        Dim p, p1 As Point

        p = New Point(550, 320)
        Dim i As Integer
        For i = 1 To 360
            ' Example: with a = 100 at i = 90, the point is (559, 220), the crest of the first
            ' period.
            p1 = New Point(550 + i / 10, 320 - Math.Sin(i * Math.PI / 180) * a)


            gr.DrawLine(myPen, p, p1)
            p = p1
        Next

        ' Second period starts where the first ended, at x 550 + 36 = 586.
        p = New Point(586, 320)
        For i = 1 To 360
            p1 = New Point(586 + i / 10, 320 - Math.Sin(i * Math.PI / 180) * a)
            gr.DrawLine(myPen, p, p1)
            p = p1
        Next

        p = New Point(622, 320)
        For i = 1 To 360
            p1 = New Point(622 + i / 10, 320 - Math.Sin(i * Math.PI / 180) * a)
            gr.DrawLine(myPen, p, p1)
            p = p1
        Next
        gr.Dispose()
        myPen.Dispose()
    End Sub
    ''' <summary>
    ''' Same three periods as Volume but in white with the previous amplitude, painting over the old
    ''' waves pixel for pixel.
    ''' </summary>
    Private Sub Volumealt(avorher As Integer)
        Dim gr As Graphics = Me.CreateGraphics
        Dim myPen As New Pen(System.Drawing.Color.White, 2)
        Dim p, p1 As Point

        p = New Point(550, 320)
        Dim i As Integer
        For i = 1 To 360
            p1 = New Point(550 + i / 10, 320 - Math.Sin(i * Math.PI / 180) * avorher)


            gr.DrawLine(myPen, p, p1)
            p = p1
        Next

        p = New Point(586, 320)
        For i = 1 To 360
            p1 = New Point(586 + i / 10, 320 - Math.Sin(i * Math.PI / 180) * avorher)
            gr.DrawLine(myPen, p, p1)
            p = p1
        Next

        p = New Point(622, 320)
        For i = 1 To 360
            p1 = New Point(622 + i / 10, 320 - Math.Sin(i * Math.PI / 180) * avorher)
            gr.DrawLine(myPen, p, p1)
            p = p1
        Next
        gr.Dispose()
        myPen.Dispose()
    End Sub

    ''' <summary>
    ''' Stops the stream before closing the form.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        AxWindowsMediaPlayer1.Ctlcontrols.stop()
        Me.Close()

    End Sub


End Class
