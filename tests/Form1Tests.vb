Imports System.IO
Imports System.Reflection

' Drives Form1 as the program joins it: its events, menu items and stored setting.
Public Class Form1Tests
    ''' <summary>
    ''' Nothing removes the stored wait so a form starts from its default; any other value is
    ''' written where Form1 reads it back on load.
    ''' </summary>
    Private Shared Sub Store(value As String)
        If value Is Nothing Then
            Try
                ' DeleteSetting throws ArgumentException when the key is absent, so a clean start
                ' is not an error and the exception is swallowed.
                DeleteSetting("MyApp", "Startup", "Height")
            Catch ex As ArgumentException
            End Try
        Else
            SaveSetting("MyApp", "Startup", "Height", value)
        End If
    End Sub

    Private Shared Function Loaded() As Form1
        ' Show followed by DoEvents lets the form's load-time handlers run, so the tests see the
        ' state Form1 leaves itself in after startup.
        Dim form As New Form1
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Private Shared Sub Raise(icon As NotifyIcon, method As String, e As EventArgs)
        ' NotifyIcon has no public way to fire its events, so its protected instance OnX method is
        ' invoked through reflection with the given arguments.
        GetType(NotifyIcon).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(icon, {e})
    End Sub

    Private Shared Function Checked(form As Form1) As String
        ' Returns the texts of every checked wait item joined by commas, so a single check reads
        ' as one text and several checks show up as a list.
        Return String.Join(",", From item In form.WaitTimeToolStripMenuItem.DropDownItems.OfType(Of ToolStripMenuItem)()
                                Where item.Checked Select item.Text)
    End Function

    <Fact>
    Public Sub StartHidesTheFormAndShowsTheTrayIcon()
        ' With no stored value the default item, "5 sec", is expected to be the only one checked.
        Store(Nothing)
        Using form = Loaded()
            Assert.False(form.Visible)
            Assert.True(form.NotifyIcon1.Visible)
            Assert.Same(form.Icon, form.NotifyIcon1.Icon)
            Assert.Same(form.PictureBox1.Image, form.DisableToolStripMenuItem.Image)
            Assert.Equal("5 sec", Checked(form))
        End Using
    End Sub

    <Fact>
    Public Sub WaitItemsCheckThemselvesAndStoreTheirWait()
        Store(Nothing)
        Using form = Loaded()
            ' Reversed order means each click moves the check away from another item rather than
            ' onto the one already checked.
            For Each item In form.WaitTimeToolStripMenuItem.DropDownItems.OfType(Of ToolStripMenuItem)().Reverse()
                item.PerformClick()
                Assert.Equal(item.Text, Checked(form))
                ' The stored value is the item's leading number with "000" appended: "5 sec"
                ' stores "5000".
                Assert.Equal(item.Text.Split(" "c)(0) & "000", GetSetting("MyApp", "Startup", "Height"))
                ' A second form reads the stored value and must check the same item.
                Using reloaded = Loaded()
                    Assert.Equal(item.Text, Checked(reloaded))
                End Using
            Next
        End Using
    End Sub

    <Fact>
    Public Sub DisableAndEnableToggle()
        Using form = Loaded()
            form.DisableToolStripMenuItem.PerformClick()
            Assert.Equal("Enable", form.DisableToolStripMenuItem.Text)
            Assert.Same(form.PictureBox1.ErrorImage, form.DisableToolStripMenuItem.Image)
            Assert.False(form.ejectEnabled)
            form.DisableToolStripMenuItem.PerformClick()
            Assert.Equal("Disable", form.DisableToolStripMenuItem.Text)
            Assert.Same(form.PictureBox1.Image, form.DisableToolStripMenuItem.Image)
            Assert.True(form.ejectEnabled)
        End Using
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgram()
        Dim clicked = False
        Dim clickExit As EventHandler =
            Sub()
                ' Idle fires repeatedly; the flag limits the handler to one exit click, made once
                ' a Form1 is open.
                Dim form = Application.OpenForms.OfType(Of Form1)().FirstOrDefault()
                If form IsNot Nothing AndAlso Not clicked Then
                    clicked = True
                    form.ExitToolStripMenuItem.PerformClick()
                End If
            End Sub
        AddHandler Application.Idle, clickExit
        Try
            ' The program's own start: it returns once its message loop has ended.
            GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, Nothing)
        Finally
            ' Removed in Finally so the handler never outlives this test.
            RemoveHandler Application.Idle, clickExit
        End Try
        Assert.True(clicked)
        Assert.Empty(Application.OpenForms.OfType(Of Form1)())
    End Sub

    <Fact>
    Public Sub FirstMouseMoveAloneShowsTheHelpBalloon()
        Using form = Loaded()
            Dim shown = 0
            AddHandler form.NotifyIcon1.BalloonTipShown, Sub() shown += 1
            ' Three moves must raise the balloon only once.
            For i = 1 To 3
                Raise(form.NotifyIcon1, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0))
                Application.DoEvents()
            Next
            Assert.Equal(1, shown)
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClickOpensThenClosesTheDoorUnlessDisabled()
        Dim log = Path.GetTempFileName()
        ' The test reads the file named by WINMM_LOG as the log of door commands.
        Environment.SetEnvironmentVariable("WINMM_LOG", log)
        Try
            ' A stored "3000" sets a 3-second wait, which the timing check below relies on.
            Store("3000")
            Using form = Loaded()
                Dim clock = Stopwatch.StartNew()
                Raise(form.NotifyIcon1, "OnDoubleClick", EventArgs.Empty)
                ' The double click must block for at least the wait between opening and closing.
                Assert.True(clock.ElapsedMilliseconds >= 3000)
                Assert.Equal({"winmm: Set CDAudio Door Open Wait", "winmm: Set CDAudio Door Closed Wait"}, File.ReadAllLines(log))
                ' The log is emptied so that only commands from the disabled double click can show
                ' up.
                File.WriteAllText(log, "")
                form.DisableToolStripMenuItem.PerformClick()
                Raise(form.NotifyIcon1, "OnDoubleClick", EventArgs.Empty)
                Assert.Empty(File.ReadAllLines(log))
            End Using
            ' winmm takes pointer-sized buffer and window arguments and a 32-bit length, as 32-bit callers need.
            Dim declared = GetType(Form1).GetMethod("mciSendString", BindingFlags.NonPublic Or BindingFlags.Static)
            ' The declared parameters must be a ByRef String, a pointer-sized value, a 32-bit
            ' Integer and another pointer-sized value, in that order.
            Assert.Equal({GetType(String).MakeByRefType(), GetType(IntPtr), GetType(Integer), GetType(IntPtr)}, declared.GetParameters().Select(Function(p) p.ParameterType))
            Assert.Equal(GetType(Integer), declared.ReturnType)
        Finally
            Environment.SetEnvironmentVariable("WINMM_LOG", Nothing)
            File.Delete(log)
        End Try
    End Sub
End Class
