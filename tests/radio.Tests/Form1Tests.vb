<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Form1 as the program shows it, with a click on the form that a test can make.</summary>
Public Class ClickableForm1
    Inherits Form1

    ''' <summary>Puts the cursor at (x, y) of the click handler's frame and clicks there.</summary>
    Sub ClickAt(button As MouseButtons, x As Integer, y As Integer)
        ' The cursor is placed relative to Location, the outer corner of the window, so the real
        ' pointer and the event share one point. With the form at (100, 50), a click at (650, 570)
        ' puts the cursor at (750, 620). OnMouseClick then raises the form's MouseClick with the
        ' same x and y.
        Cursor.Position = New Point(Location.X + x, Location.Y + y)
        OnMouseClick(New MouseEventArgs(button, 1, x, y, 0))
    End Sub

    ''' <summary>
    ''' The point is taken in the client area through PointToScreen, not from Location as in
    ''' ClickAt. Because it copies from the screen, the form must be shown and not covered, or
    ''' another window's pixel is returned.
    ''' </summary>
    Function ColorAt(x As Integer, y As Integer) As Color
        Using shot As New Bitmap(1, 1), gr As Graphics = Graphics.FromImage(shot)
            gr.CopyFromScreen(PointToScreen(New Point(x, y)), Point.Empty, New Size(1, 1))
            Return shot.GetPixel(0, 0)
        End Using
    End Function
End Class

''' <summary>
''' Inheriting the program's application class gives access to the protected OnCreateMainForm, so a
''' test builds the main form as startup does without starting a message loop.
''' </summary>
Friend Class StartUp
    Inherits Global.radio.My.MyApplication

    Function CreateMainForm() As Form
        OnCreateMainForm()
        Return MainForm
    End Function
End Class

''' <summary>
''' The tests move the one screen cursor and read Application.OpenForms, which is why the assembly
''' attribute runs them one after another.
''' </summary>
Public Class Form1Tests
    ''' <summary>
    ''' The point on the knob in ClickAt's frame; the knob test clicks at y 500 and at x 580 to miss
    ''' it.
    ''' </summary>
    Const Knob As Integer = 650, KnobY As Integer = 570

    ''' <summary>
    ''' DoEvents runs the messages queued by Show and the start click, so painting and handlers are
    ''' done before a test asserts.
    ''' </summary>
    Private Shared Function Started() As ClickableForm1
        Dim form As New ClickableForm1
        form.Show()
        form.Button2.PerformClick()
        Application.DoEvents()
        Return form
    End Function

    <Fact>
    Sub StartOpensForm1WithItsResources()
        Using form = New StartUp().CreateMainForm()
            form.Show()
            Dim main = Assert.IsType(Of Form1)(form)
            Assert.Equal("Resonanz by XX0YZ", main.Text)
            Assert.NotNull(main.PictureBox1.Image)
            Assert.NotNull(main.Icon)
            Assert.False(main.Label4.Visible)
        End Using
    End Sub

    <Fact>
    Sub StartShowsTheHintAndPlaysQuietly()
        Using form = Started()
            Assert.True(form.Label4.Visible)
            Assert.Equal("Abstimmung über re/li-Maus-Klick auf dem grauen Drehknopf", form.Label4.Text)
            Assert.Equal("http://stream.sender.example/sender.mp3", form.AxWindowsMediaPlayer1.URL)
            Assert.Equal(5, form.AxWindowsMediaPlayer1.settings.volume)
            Assert.Equal("playing", form.AxWindowsMediaPlayer1.PlayState)
        End Using
    End Sub

    <Fact>
    Sub KnobStepsSetTheVolumeAndHoldAtBothEnds()
        ' Expected volume at each of 13 knob steps, indexed by step minus one: it rises to 70 at
        ' step 7, then falls back to 5 at step 13.
        Dim volumes = {5, 25, 35, 45, 55, 65, 70, 65, 55, 45, 35, 25, 5}
        Using form = Started()
            Dim player = form.AxWindowsMediaPlayer1
            form.ClickAt(MouseButtons.Left, Knob, KnobY)
            Assert.Equal(5, player.settings.volume)
            Assert.False(form.Label4.Visible)
            For stepNo = 2 To 13
                form.ClickAt(MouseButtons.Right, Knob, KnobY)
                Assert.Equal(volumes(stepNo - 1), player.settings.volume)
                Assert.Equal("playing", player.PlayState)
            Next
            ' A right click at step 13 changes nothing, so the left click goes to step 12, which
            ' is 25.
            form.ClickAt(MouseButtons.Right, Knob, KnobY)
            form.ClickAt(MouseButtons.Left, Knob, KnobY)
            Assert.Equal(25, player.settings.volume)
            For stepNo = 11 To 1 Step -1
                form.ClickAt(MouseButtons.Left, Knob, KnobY)
                Assert.Equal(volumes(stepNo - 1), player.settings.volume)
            Next
            ' A left click at step 1 holds there, so the right click reaches step 2, which is
            ' again 25.
            form.ClickAt(MouseButtons.Left, Knob, KnobY)
            form.ClickAt(MouseButtons.Right, Knob, KnobY)
            Assert.Equal(25, player.settings.volume)
            form.ClickAt(MouseButtons.Right, Knob, 500)
            form.ClickAt(MouseButtons.Right, 580, KnobY)
            Assert.Equal(25, player.settings.volume)
            form.ClickAt(MouseButtons.Left, Knob, KnobY)
            Assert.Equal(5, player.settings.volume)
        End Using
    End Sub

    <Fact>
    Sub EachStepRedrawsTheWavesOverTheLastOnes()
        Using form = Started()
            For stepNo = 1 To 7
                form.ClickAt(MouseButtons.Right, Knob, KnobY)
            Next
            ' The first wave peaks at x 559, 320 - a: y 220 at step 7, 230 at step 8.
            Assert.Equal(Color.Blue.ToArgb(), form.ColorAt(559, 220).ToArgb())
            form.ClickAt(MouseButtons.Right, Knob, KnobY)
            ' After the eighth click the peak moves down, and the old pixel must be white again,
            ' so each redraw covers the previous wave instead of adding to it.
            Assert.Equal(Color.White.ToArgb(), form.ColorAt(559, 220).ToArgb())
            Assert.Equal(Color.Blue.ToArgb(), form.ColorAt(559, 230).ToArgb())
        End Using
    End Sub

    <Fact>
    Sub HilfeShowsTheHelpText()
        Dim shown As String = Nothing
        ' Button3's click does not return while the message box is open. This timer ticks inside
        ' that modal loop and closes the box, reading its text first.
        Using form = Started(), closer As New Timer With {.Interval = 200}
            AddHandler closer.Tick,
                Sub()
                    For Each open As Form In Application.OpenForms
                        If open IsNot form Then
                            closer.Stop()
                            open.Close()
                            ' Mono's message box keeps its text in this field.
                            shown = open.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)?.GetValue(open)
                            Exit For
                        End If
                    Next
                End Sub
            closer.Start()
            form.Button3.PerformClick()
        End Using
        ' If the field is not found, shown stays Nothing and both assertions fail.
        Assert.StartsWith("Eine Animation zur Resonanz eines Schwingkreises.", shown)
        Assert.Contains("Die blauen Kurven sollen die Lautstärke darstellen.", shown)
    End Sub

    <Fact>
    Sub MuteStopsTheStreamUntilTheNextStep()
        Using form = Started()
            form.Button4.PerformClick()
            Assert.Equal("stopped", form.AxWindowsMediaPlayer1.PlayState)
            form.ClickAt(MouseButtons.Right, Knob, KnobY)
            Assert.Equal("playing", form.AxWindowsMediaPlayer1.PlayState)
        End Using
    End Sub

    <Fact>
    Sub CloseStopsTheStreamAndClosesTheForm()
        ' No Using here, since Button1 is expected to dispose the form itself, which IsDisposed
        ' checks.
        Dim form = Started()
        form.Button1.PerformClick()
        Assert.Equal("stopped", form.AxWindowsMediaPlayer1.PlayState)
        Assert.True(form.IsDisposed)
    End Sub
End Class
