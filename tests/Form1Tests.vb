Imports System.IO
Imports System.Reflection
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test runs Form1 in a working folder of its own, as the README's start does, and raises its
' controls' events so that the form's own Handles clauses run.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so every test gets its own random
    ''' folder and its own Form1, and Dispose tears both down afterwards.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly f As Global.sky_cleaner.Form1

    Public Sub New()
        Directory.CreateDirectory(folder)
        ' The current directory is shared by the whole process, which is why the assembly
        ' attribute turns off parallel tests; anything the form resolves against it lands in this
        ' fresh folder.
        Environment.CurrentDirectory = folder
        f = New Global.sky_cleaner.Form1()
        ' Showing the form raises its Load, so load-time work, such as writing the plane images
        ' checked below, has already run when a test starts.
        f.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
        ' The process leaves the folder before deleting it, since Windows will not delete a
        ' directory that is still some process's current directory.
        Environment.CurrentDirectory = Path.GetTempPath()
        Directory.Delete(folder, True)
    End Sub

    Private Shared Sub Raise(target As Object, name As String, ParamArray args() As Object)
        ' Calls a protected On* method by reflection; the base method raises the event, so the
        ' form's Handles clauses run as they would on a real click or tick. An unknown name makes
        ' GetMethod return Nothing, and Invoke then throws.
        target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, args)
    End Sub

    Private Sub StartRound(enemy As Integer)
        ' Enemy 1 checks the first radio button and any other value checks the second, then Start
        ' is clicked.
        If enemy = 1 Then f.RadioButton1.Checked = True Else f.RadioButton2.Checked = True
        Raise(f.Button1, "OnClick", EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub Start_OpensForm1AsTheMainFormWithItsControls()
        Dim app = Global.sky_cleaner.My.MyProject.Application
        ' Runs the step the application framework takes at startup; MainForm is protected, so it
        ' is read back by reflection.
        Raise(app, "OnCreateMainForm")
        Using main As Global.sky_cleaner.Form1 = app.GetType().GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(app)
            main.Show()
            Assert.NotNull(main.Panel1.BackgroundImage)
            Assert.NotNull(main.Icon)
            Assert.Equal("0", main.Label2.Text)
            Assert.Equal("30,0", main.Label4.Text)
            Assert.Equal("Royal Air Force", main.RadioButton1.Text)
            Assert.Equal("Luftwaffe", main.RadioButton2.Text)
            Assert.Equal("Start", main.Button1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub FirstStart_SavesThePlanesAsGif_OnlyWhenOneIsMissing()
        ' Both plane paths must hold real GIF data after the first form has loaded.
        For Each plane In {f.pfad1, f.pfad2}
            Using img = Image.FromFile(plane)
                Assert.Equal(Imaging.ImageFormat.Gif, img.RawFormat)
            End Using
        Next
        ' The file is overwritten with plain text, so the assertion at 65 only passes if a second
        ' form finds it present and leaves it alone.
        File.WriteAllText(f.pfad1, "kept")
        Using second As New Global.sky_cleaner.Form1()
            second.Show()
        End Using
        Assert.Equal("kept", File.ReadAllText(f.pfad1))
        File.Delete(f.pfad2) ' the folder is there and a plane is not: it is written again
        Using third As New Global.sky_cleaner.Form1()
            third.Show()
        End Using
        Assert.True(File.Exists(f.pfad2))
    End Sub

    <Theory>
    <InlineData(1, "C:\Program Files\SkyCleaner\flugz_5.gif", "e", 489)>
    <InlineData(2, "C:\Program Files\SkyCleaner\flugz_4.gif", "d", -28)>
    Public Sub Start_LoadsTheEnemysPlaneAndResetsTheRound(enemy As Integer, plane As String, direction As String, x As Integer)
        ' Non-starting values are set first, so the asserts show that Start resets the score and
        ' time.
        f.Label2.Text = "7"
        f.Label4.Text = "3"
        StartRound(enemy)
        Assert.Equal(plane, f.PATHOS)
        Assert.Equal(direction, f.Ri)
        Assert.NotNull(f.PictureBox1.Image)
        Assert.Equal(New Point(x, 65), f.PictureBox1.Location)
        Assert.Equal("0", f.Label2.Text)
        Assert.Equal("30", f.Label4.Text)
        Assert.True(f.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub Start_WithNoEnemyPicked_DoesNothing()
        Raise(f.Button1, "OnClick", EventArgs.Empty)
        Assert.Null(f.PictureBox1.Image)
        Assert.False(f.Timer1.Enabled)
    End Sub

    <Theory>
    <InlineData(1, 526, 9)>
    <InlineData(2, -65, 452)>
    Public Sub Tick_TakesHalfASecondAndMovesThePlaneUntilTheTimeIsUp(enemy As Integer, movedX As Integer, backInX As Integer)
        StartRound(enemy)
        Raise(f.Timer1, "OnTick", EventArgs.Empty)
        ' Each tick takes 0.5 from the time, so the two ticks here plus the 58 in the loop spend
        ' exactly 30.
        Assert.Equal(29.5, CDbl(f.Label4.Text))
        Assert.Equal(movedX, f.PictureBox1.Location.X)
        ' The height may drift from 65 by -35 to +34 on a tick.
        Assert.InRange(f.PictureBox1.Location.Y, 65 - 35, 65 + 34)
        Raise(f.Timer1, "OnTick", EventArgs.Empty) ' the plane has left the sky: it comes back in on the other side
        Assert.Equal(backInX, f.PictureBox1.Location.X)
        Assert.NotNull(f.PictureBox1.Image)
        For tick = 3 To 60
            Raise(f.Timer1, "OnTick", EventArgs.Empty)
        Next
        Assert.Equal(0, CDbl(f.Label4.Text))
        Assert.Null(f.PictureBox1.Image)
        Assert.False(f.Timer1.Enabled)
    End Sub

    <Theory>
    <InlineData(1, -28)>
    <InlineData(2, 489)>
    Public Sub ClickOnThePlane_CountsAHit_ButNotInTheZoneThatCannotBeHitNorAfterTheRound(enemy As Integer, startX As Integer)
        StartRound(enemy)
        Raise(f.PictureBox1, "OnClick", EventArgs.Empty)
        Assert.Equal("1", f.Label2.Text)
        ' A hit sends the plane to the other enemy's starting point, which is also where a second
        ' click counts nothing.
        Assert.Equal(New Point(startX, 65), f.PictureBox1.Location)
        Raise(f.PictureBox1, "OnClick", EventArgs.Empty)
        Assert.Equal("1", f.Label2.Text)
        ' CStr and CDbl both use the current culture, so the form reads this back as 0.5, and one
        ' tick ends the round.
        f.Label4.Text = CStr(0.5)
        Raise(f.Timer1, "OnTick", EventArgs.Empty) ' the time is up
        ' The plane is set well inside the sky, so this click is refused only because the round is
        ' over.
        f.PictureBox1.Location = New Point(200, 65)
        Raise(f.PictureBox1, "OnClick", EventArgs.Empty)
        Assert.Equal("1", f.Label2.Text)
    End Sub

    <Fact>
    Public Sub ClickOnTheSky_PlaysTheShotAndCountsNoHit()
        StartRound(1)
        Raise(f.Panel1, "OnClick", EventArgs.Empty)
        Assert.Equal("0", f.Label2.Text)
        Using shot = Global.sky_cleaner.My.Resources.shot ' what the click plays: a WAV sound
            Dim riff(3) As Byte
            shot.Read(riff, 0, 4)
            ' A WAV stream starts with the four ASCII bytes RIFF; the test checks the resource,
            ' not that it is played.
            Assert.Equal("RIFF", Text.Encoding.ASCII.GetString(riff))
        End Using
    End Sub

    <Fact>
    Public Sub OverTheSky_TheCursorIsVis_AndLeavingItGivesTheDefaultBack()
        ' The form's cursor is compared, not the picture box's, so these handlers set it on Form1
        ' itself.
        Raise(f.PictureBox1, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 10, 10, 0))
        Assert.NotEqual(Cursors.Default, f.Cursor)
        Raise(f.Panel1, "OnMouseLeave", EventArgs.Empty)
        Assert.Equal(Cursors.Default, f.Cursor)
        Raise(f.Panel1, "OnMouseHover", EventArgs.Empty)
        Assert.NotEqual(Cursors.Default, f.Cursor)
    End Sub
End Class
