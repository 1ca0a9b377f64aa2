''' <summary>
''' A timed shooting game: Button1 picks a direction from the radio buttons, places PictureBox1 at
''' one edge and starts Timer1 for a 30-second round. Each tick takes 0.5 from the time in Label4,
''' sends the picture back to its entry edge at a random height once it passes the far edge, and
''' moves it 37 pixels through change. A click on the picture during the round adds a point in
''' Label2 and moves it back to that entry edge. PATHOS and Ri are set in Button1_Click and read by
''' the tick, click and change handlers, and the image files read here are written by Form1_Load.
''' </summary>
Public Class Form1

    Public pfad1 As String = "C:\Program Files\SkyCleaner\flugz_4.gif"
    Public pfad2 As String = "C:\Program Files\SkyCleaner\flugz_5.gif"
    Public PATHOS, Ri As String
    Public vis As String = "C:\Program Files\SkyCleaner\vis.ico"




    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If RadioButton1.Checked = False And RadioButton2.Checked = False Then ' Überprüfung ob ein Feind ausgewählt wurde
            Exit Sub
        End If

        Dim X, Y As Integer

        ' Each direction starts at its exit edge, so the first tick carries it past that edge and
        ' the next tick wraps it. For "e": 489 becomes 526, then it wraps to -28.
        Y = 65
        If RadioButton1.Checked = True Then
            PATHOS = pfad2 ' wird in Timer1_Tick benötigt
            Ri = "e" ' wird in Pb_Click benötigt
            X = 489
        ElseIf RadioButton2.Checked = True Then
            PATHOS = pfad1
            Ri = "d"
            X = -28
        End If



        PictureBox1.Image = Image.FromFile(PATHOS)
        PictureBox1.Location = New Point(X, Y)
        Timer1.Start()

        Label2.Text = 0 ' Punkte reset
        Label4.Text = 30 ' Zeit wieder auf 30 

    End Sub

    Private Sub Pb_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click

        ' The shot plays before the round check, so clicks between rounds still make a sound.
        My.Computer.Audio.Play(My.Resources.shot, AudioPlayMode.Background)
        If Timer1.Enabled = False Then ' after the round no click counts
            Exit Sub
        End If
        If Ri = "d" Then
            ' Shots are ignored until the picture has moved in from its entry edge. For "d", 489
            ' falls to 378 after three ticks.
            If PictureBox1.Location.X > 400 Then
                Exit Sub
            End If
            Label2.Text += 1
            ' The image stays cleared for one tick, until Timer1_Tick loads it again from PATHOS.
            PictureBox1.Image = Nothing
            PictureBox1.Location = New Point(489, 65)
        ElseIf Ri = "e" Then
            If PictureBox1.Location.X < 72 Then
                Exit Sub
            End If
            Label2.Text += 1
            PictureBox1.Image = Nothing
            PictureBox1.Location = New Point(-28, 65)

        End If


    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' 30 divided by 0.5 gives 60 ticks per round, and the text is converted to a number and
        ' back on each step.
        Label4.Text -= 0.5 ' setzt bei jedem tick 0.5 sekunden aufn her
        Dim random As New Random()
        If Ri = "d" Then

            If PictureBox1.Location.X < -28 Then
                ' Random.Next excludes its upper bound, so the new height is 64 to 180.
                PictureBox1.Location = New Point(489, random.Next(64, 181))
            End If
            ' Counting down from 30 in steps of 0.5 reaches exactly 0, so this equality ends the
            ' round.
            If Label4.Text = 0 Then
                PictureBox1.Image = Nothing
                Timer1.Stop()
            Else
                If PictureBox1.Image Is Nothing Then PictureBox1.Image = Image.FromFile(PATHOS)
                change()
            End If

        ElseIf Ri = "e" Then
            If PictureBox1.Location.X > 489 Then
                PictureBox1.Location = New Point(-28, random.Next(100, 181))

            End If
            If Label4.Text = 0 Then
                PictureBox1.Image = Nothing
                Timer1.Stop()
            Else
                If PictureBox1.Image Is Nothing Then PictureBox1.Image = Image.FromFile(PATHOS)
                change()
            End If
        End If
    End Sub

    Public Sub change()


        Dim x, y As Integer
        x = PictureBox1.Location.X
        y = PictureBox1.Location.Y


        Dim rand As New Random
        ' Next(-35, 35) yields -35..34, and y is held inside the panel.
        y = Math.Min(Math.Max(y + rand.Next(-35, 35), 0), Panel1.ClientSize.Height - PictureBox1.Height)

        ' "d" moves left and "e" moves right.
        If Ri = "d" Then
            PictureBox1.Location = New Point(x - 37, y)

        Else
            PictureBox1.Location = New Point(x + 37, y)
        End If


    End Sub

    Private Sub Panel1_Click(sender As System.Object, e As System.EventArgs) Handles Panel1.Click ' Geräusch für Fehlschuss
        My.Computer.Audio.Play(My.Resources.shot, AudioPlayMode.Background)
    End Sub

    Private Sub cur() Handles PictureBox1.MouseHover, PictureBox1.MouseMove, Panel1.MouseHover, Panel1.MouseMove
        ' The check loads the cursor file only while the default cursor is showing, and cur_l
        ' restores the default cursor when the mouse leaves the panel.
        If Cursor Is Cursors.Default Then Cursor = New Cursor(vis)
    End Sub
    Private Sub cur_l() Handles Panel1.MouseLeave
        Cursor = Cursors.Default
    End Sub


    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load ' Bilder in Datei speichern
        ' The images and the cursor are written only when one of their files is missing.
        If System.IO.File.Exists(pfad1) = True And System.IO.File.Exists(pfad2) = True And System.IO.File.Exists(vis) = True Then
            Exit Sub
        Else
            System.IO.Directory.CreateDirectory("C:\Program Files\SkyCleaner\") ' in RessourcenDatei muss 2 bilder rein 1. heißen "flugz_4" & 2. "flugz_5"
            My.Resources.flugz_4.Save(pfad1)
            My.Resources.flugz_5.Save(pfad2)
            System.IO.File.WriteAllBytes(vis, My.Resources.vis)
        End If
    End Sub
End Class
