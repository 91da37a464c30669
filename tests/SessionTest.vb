Imports Relace_New
Imports Relace_New.My

' The tests share the settings and the files beside the program, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test starts from a fresh install: default settings, no files beside the program and no
' windows. A session is started as a user starts it, through frmStart.
Public MustInherit Class SessionTest
    Protected ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "relace-" & Guid.NewGuid().ToString("N"))).FullName

    Friend Shared ReadOnly Property Settings As MySettings
        Get
            Return MySettings.Default
        End Get
    End Property

    Friend Shared ReadOnly Property Forms As MyProject.MyForms
        Get
            Return MyProject.Forms
        End Get
    End Property

    Protected Sub New()
        Ui.Run(Sub()
                   Restart()
                   Settings.Reset()
                   For Each f In Directory.GetFiles(Windows.Forms.Application.StartupPath, "*.ini").Concat(Directory.GetFiles(Windows.Forms.Application.StartupPath, "header.xml"))
                       File.Delete(f)
                   Next
               End Sub)
    End Sub

    ' Closes every window, as ending the program does; the settings and files stay.
    Protected Shared Sub Restart()
        Windows.Forms.Application.DoEvents()
        For Each p In GetType(MyProject.MyForms).GetProperties()
            If GetType(Form).IsAssignableFrom(p.PropertyType) Then p.SetValue(Forms, Nothing)
        Next
    End Sub

    ' A silent WAV recording of the given length (1000 bytes a second) in the test's folder.
    Protected Function Recording(seconds As Integer) As String
        Dim file = Path.Combine(Folder, "nahravka.wav")
        Using w As New BinaryWriter(IO.File.Create(file))
            w.Write("RIFF".ToCharArray()) : w.Write(36 + seconds * 1000) : w.Write("WAVEfmt ".ToCharArray())
            w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1)) : w.Write(1000) : w.Write(1000) : w.Write(CShort(1)) : w.Write(CShort(8))
            w.Write("data".ToCharArray()) : w.Write(seconds * 1000) : w.Write(New Byte(seconds * 1000 - 1) {})
        End Using
        Return file
    End Function

    ' Today's session list holds one session; the user picks it in frmStart, with the test's
    ' folder for the output, and confirms. Returns the main window that opens.
    Protected Function StartSession() As Form1
        File.WriteAllLines(Forms.frmStart.SouborRelaci(), {"Zprávy", "CT", "ČT24", "ZPR", "10:00:00"})
        Forms.frmStart.Show()
        Forms.frmStart.ComboBox1.SelectedIndex = 0
        Forms.frmStart.TextBox1.Text = Folder
        Forms.frmStart.Button1.PerformClick()
        Return Forms.Form1
    End Function
End Class
