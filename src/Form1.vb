' Turns a chosen GIF into a moving desktop wallpaper from a tray icon. Load restores the saved GIF
' path and interval, or asks for a file. A short one-shot delay timer (Timer3) then starts the
' repeating timer (Timer2). On each tick, Timer2 sets the wallpaper from data.dat and then writes
' the PictureBox's current image back to that file. Tray menu items stop, restart, swap the GIF or
' exit, and the GIF path is saved to My.Settings.label on every change.
Imports System.Runtime.InteropServices

Public Class Form1

    ''' <summary>
    ''' Auto marshals strParam as the platform's native string type; the return value is ignored by
    ''' the caller.
    ''' </summary>
    Public Declare Auto Function SystemParametersInfo Lib "user32.DLL" _
    (ByVal intAction As Int32, _
     ByVal intParam As Int32, _
     ByVal strParam As String, _
     ByVal intWinIniFlag As Int32) _
     As Int32

    Private Shared SPI_SETDESKWALLPAPER As UInt32 = &H14
    Private Shared SPIF_UPDATEINIFILE As UInt32 = &H1
    ''' <summary>
    ''' This is the same path that Timer2_Tick writes to, so the wallpaper call always reads the
    ''' last saved frame.
    ''' </summary>
    Private dosyaadı1 = (Application.StartupPath & "\data.dat")

    ''' <summary>
    ''' Closing persists only the GIF path. The interval settings are written elsewhere.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.label = Label2.Text
        My.Settings.Save()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            My.Computer.FileSystem.CreateDirectory(Application.StartupPath & "\Hareketli Resimler")
            OpenFileDialog1.InitialDirectory = (Application.StartupPath & "\Hareketli Resimler")
            ' An empty setting marks the first run: it shows a usage hint and sets the flag so
            ' later launches start the delay timer instead.
            If My.Settings.a = "" Then
                NotifyIcon1.BalloonTipTitle = "MastGif"
                NotifyIcon1.BalloonTipText = "Seçeneklere Bu İkona Sağ Tıklayarak Ulaşabilirsiniz."
                NotifyIcon1.ShowBalloonTip(5)
                My.Settings.a = "1"
                My.Settings.Save()
            Else
                Timer3.Start()
                NotifyIcon1.BalloonTipTitle = "MastGif"
                NotifyIcon1.BalloonTipText = "Çalışıyor..."
                NotifyIcon1.ShowBalloonTip(5)
            End If
            Label2.Text = My.Settings.label
            TextBox1.Text = My.Settings.sett1
            TextBox2.Text = My.Settings.sett2
            ' Both assignments convert the setting string implicitly, so a non-numeric or
            ' out-of-range value throws here and jumps to the outer handler.
            Timer2.Interval = TextBox1.Text
            Form2.TrackBar1.Value = TextBox1.Text
            ' The check is a plain substring test, so any path containing "gif" is tried. If the
            ' stored file is gone or unreadable, the user is asked to pick another.
            If Label2.Text.Contains("gif") Then
                Try
                    PictureBox1.Image = New Bitmap(Label2.Text)
                Catch ex As Exception
                    If My.Settings.a = "" Then
                        NotifyIcon1.BalloonTipTitle = "MastGif"
                        NotifyIcon1.BalloonTipText = "Bir Gif Seçiniz..."
                        NotifyIcon1.ShowBalloonTip(5)
                    End If
                    If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        My.Computer.FileSystem.CreateDirectory(Application.StartupPath & "\Hareketli Resimler")
                        OpenFileDialog1.InitialDirectory = (Application.StartupPath & "\Hareketli Resimler")
                        PictureBox1.Image = New Bitmap(OpenFileDialog1.FileName)
                        Label2.Text = OpenFileDialog1.FileName
                        My.Settings.label = Label2.Text
                        My.Settings.Save()
                    End If
                End Try
            Else
                If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    PictureBox1.Image = New Bitmap(OpenFileDialog1.FileName)
                    Label2.Text = OpenFileDialog1.FileName
                    My.Settings.label = Label2.Text
                    My.Settings.Save()
                End If
            End If
            ShowInTaskbar = False
        Catch ex As Exception
            Me.Hide()
            MsgBox("Dosya oluşturmak için yetki yok.")
        End Try
    End Sub
    ''' <summary>
    ''' The value written under name is the running executable's path, in the per-user Run key.
    ''' </summary>
    Private Sub AddCurrentKey(ByVal name As String, ByVal path As String)

        Dim regKey As Microsoft.Win32.RegistryKey
        regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
        regKey.SetValue(name, Application.ExecutablePath)


    End Sub
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Errors are ignored so that a missing data.dat on the first tick, or a failed save, does
        ' not stop the timer.
        On Error Resume Next
        SystemParametersInfo(SPI_SETDESKWALLPAPER, 0, dosyaadı1, SPIF_UPDATEINIFILE)
        ' Saving after setting means each tick shows the frame saved one tick earlier, so the
        ' wallpaper lags the PictureBox by one interval.
        PictureBox1.Image.Save(Application.StartupPath & "\data.dat", Drawing.Imaging.ImageFormat.Jpeg)
    End Sub

    ''' <summary>
    ''' Timer3 acts as a one-shot start delay: its first tick starts the repeating timer and then
    ''' disables itself.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Timer2.Start()
        Timer3.Stop()
    End Sub

    Private Sub DURDURToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DURDURToolStripMenuItem.Click
        Timer2.Stop()
        Timer3.Stop()
        DURDURToolStripMenuItem.Visible = False
        BAŞLATToolStripMenuItem.Visible = True
    End Sub

    Private Sub BAŞLATToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAŞLATToolStripMenuItem.Click
        Timer2.Start()
        Timer3.Start()
        DURDURToolStripMenuItem.Visible = True
        BAŞLATToolStripMenuItem.Visible = False
    End Sub

    Private Sub RESİMÇEKToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Does the same as Start but stops itself, so it fires only once per start.
    ''' </summary>
    Private Sub durbas_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles durbas.Tick
        Timer2.Start()
        Timer3.Start()
        DURDURToolStripMenuItem.Visible = True
        BAŞLATToolStripMenuItem.Visible = False
        durbas.Stop()
    End Sub

    Private Sub GİFİDEĞİŞTİRToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GİFİDEĞİŞTİRToolStripMenuItem.Click
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The old image is disposed only after the new one is assigned, so the PictureBox
            ' never holds a disposed image.
            Dim eskiResim As Image = PictureBox1.Image
            PictureBox1.Image = New Bitmap(OpenFileDialog1.FileName)
            If eskiResim IsNot Nothing Then eskiResim.Dispose()
            Label2.Text = OpenFileDialog1.FileName
            My.Settings.label = Label2.Text
            My.Settings.Save()
        End If
    End Sub

    Private Sub ÇIKIŞToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÇIKIŞToolStripMenuItem.Click
        ' End stops the process at once without raising FormClosing, so the icon is removed and
        ' the path is saved here first.
        NotifyIcon1.Dispose()
        My.Settings.label = Label2.Text
        My.Settings.Save()
        End
    End Sub

    ''' <summary>
    ''' Animation is paused while settings are open and the menu shows Start.
    ''' </summary>
    Private Sub AYARLARToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AYARLARToolStripMenuItem.Click
        Form2.Show()
        Timer2.Stop()
        Timer3.Stop()
        DURDURToolStripMenuItem.Visible = False
        BAŞLATToolStripMenuItem.Visible = True
    End Sub

    ''' <summary>
    ''' FileOk fires for every accepted dialog, including the ones shown during Load, so picking a
    ''' file always arms the delayed start.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Timer3.Start()
        DURDURToolStripMenuItem.Visible = True
        BAŞLATToolStripMenuItem.Visible = False
    End Sub
End Class
