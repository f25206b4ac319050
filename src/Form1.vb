' Keeps a form in the notification area that, on a double-click of its icon, opens the CD drive
' door, waits a chosen delay and closes it again through winmm's MCI command strings. The delay is
' kept in the registry value "MyApp"/"Startup"/"Height". Three check menu items write it, Load
' reads it to restore the check mark, and each eject reads it again. A Disable/Enable menu item
' flips ejectEnabled, which gates the eject, and swaps that item's label and image.
Imports System.Threading
Imports System.Runtime.InteropServices

Public Class Form1
    ''' <summary>
    ''' Read by the double-click handler, and changed only by the Disable/Enable menu item.
    ''' </summary>
    Public ejectEnabled As Boolean = True
    <DllImportAttribute("winmm.dll", EntryPoint:="mciSendStringA", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
    Private Shared Function mciSendString(<MarshalAs(UnmanagedType.VBByRefStr)> ByRef lpstrCommand As String, _
               ByVal lpstrReturnString As IntPtr, ByVal uReturnLength As Integer, ByVal hwndCallback As IntPtr) As Integer
    End Function
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        WindowState = FormWindowState.Minimized
        NotifyIcon1.Icon = Icon
        NotifyIcon1.Visible = True
        DisableToolStripMenuItem.Image = PictureBox1.Image
        ' With no stored value the default "5000" is returned, so a first run checks the 5000
        ' item. Any value other than 5000 or 3000 falls through to the 7000 item.
        If GetSetting("MyApp", "Startup", "Height", "5000") = "5000" Then
            SecToolStripMenuItem1.Checked = True
        ElseIf GetSetting("MyApp", "Startup", "Height", "") = "3000" Then
            SecToolStripMenuItem.Checked = True
        Else
            SecToolStripMenuItem2.Checked = True
        End If
        ' Show follows Load and would undo a plain Visible = False, so the form hides after it.
        BeginInvoke(New MethodInvoker(AddressOf Hide))
    End Sub

    Private Sub NotifyIcon1_DoubleClick(sender As Object, e As System.EventArgs) Handles NotifyIcon1.DoubleClick
        If ejectEnabled = True Then
            mciSendString("Set CDAudio Door Open Wait", Nothing, Nothing, Nothing)
            ' The stored string is converted implicitly to milliseconds, so "3000" sleeps three
            ' seconds. Because of the Wait flag both MCI calls block, so the UI thread is busy
            ' through opening, the delay and closing.
            Thread.Sleep(GetSetting("MyApp", "Startup", "Height", "5000"))
            mciSendString("Set CDAudio Door Closed Wait", Nothing, Nothing, Nothing)
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub
    Private Sub DisableToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DisableToolStripMenuItem.Click
        If DisableToolStripMenuItem.Text = "Disable" Then
            DisableToolStripMenuItem.Text = "Enable"
            DisableToolStripMenuItem.Image = PictureBox1.ErrorImage
            ejectEnabled = False
        Else
            DisableToolStripMenuItem.Text = "Disable"
            Enabled = True
            DisableToolStripMenuItem.Image = PictureBox1.Image
            ejectEnabled = True
        End If
    End Sub
    Private Sub SecToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SecToolStripMenuItem.Click
        SecToolStripMenuItem.Checked = True
        SecToolStripMenuItem1.Checked = False
        SecToolStripMenuItem2.Checked = False
        ' Each of the three delay handlers checks its own item, unchecks the other two and saves
        ' its value, so exactly one check mark matches the stored delay.
        SaveSetting("MyApp", "Startup", "Height", "3000")
    End Sub

    Private Sub SecToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles SecToolStripMenuItem1.Click
        SecToolStripMenuItem.Checked = False
        SecToolStripMenuItem1.Checked = True
        SecToolStripMenuItem2.Checked = False
        SaveSetting("MyApp", "Startup", "Height", "5000")
    End Sub

    Private Sub SecToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles SecToolStripMenuItem2.Click
        SecToolStripMenuItem.Checked = False
        SecToolStripMenuItem1.Checked = False
        SecToolStripMenuItem2.Checked = True
        SaveSetting("MyApp", "Startup", "Height", "7000")
    End Sub

    Private Sub NotifyIcon1_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseMove
        ' A Static local keeps its value between calls, so the balloon shows only on the first
        ' hover of each run.
        Static balloonShown As Boolean = False
        If balloonShown = False Then
            NotifyIcon1.ShowBalloonTip(1000)
            balloonShown = True
        End If
    End Sub
End Class
