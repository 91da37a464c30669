Imports System.Management
Imports System.Security.Cryptography

Public Class frmStart

    Private Sub frmStart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Nastavení licence (při každém spuštění)
        Call NastavitLicenci()

        'Nedokončená relace pokračuje hned, bez dotazu na novou relaci
        If My.Settings.RelFinished = False Then
            Call OtevritForm1()
            Exit Sub
        End If

        TextBox1.Text = My.Settings.Path
        Call NacistRelace()
    End Sub

    ''' <summary>
    ''' MachineID is read once and kept in the settings. Under Mono the WMI query throws
    ''' NotImplementedException, and the ID then stays empty. ReqLicense is the hash of the ID, so
    ''' it is never empty.
    ''' </summary>
    Sub NastavitLicenci()
        If My.Settings.MachineID = "" Then
            Try
                Dim searcher As New ManagementObjectSearcher("SELECT ProcessorId FROM Win32_Processor")
                For Each mo As ManagementObject In searcher.Get()
                    My.Settings.MachineID = Convert.ToString(mo("ProcessorId"))
                    Exit For
                Next
            Catch ex As Exception
                'WMI není k dispozici - číslo počítače zůstane prázdné
            End Try
        End If

        Using sha As SHA256 = SHA256.Create()
            Dim hash As Byte() = sha.ComputeHash(System.Text.Encoding.UTF8.GetBytes(My.Settings.MachineID))
            My.Settings.ReqLicense = BitConverter.ToString(hash).Replace("-", "")
        End Using
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Form1 takes over as the main form, so closing frmStart does not end the program, and
    ''' closing Form1 later does. The licence is checked right after Form1 has loaded, before the
    ''' user can type: the text restored in Form1_Load is not cut to the demo limit, but nothing
    ''' more can be added to it.
    ''' </summary>
    Sub OtevritForm1()
        My.Application.ApplicationContext.MainForm = Form1
        Form1.Show()
        Form1.LicenseCheck()
        Me.Close()
    End Sub

    'Soubor se seznamem relací pro den v týdnu zvoleného data
    Function SouborRelaci() As String
        Dim den As String = ""
        Select Case DateTimePicker1.Value.DayOfWeek
            Case DayOfWeek.Monday
                den = "pondeli"
            Case DayOfWeek.Tuesday
                den = "utery"
            Case DayOfWeek.Wednesday
                den = "streda"
            Case DayOfWeek.Thursday
                den = "ctvrtek"
            Case DayOfWeek.Friday
                den = "patek"
            Case DayOfWeek.Saturday
                den = "sobota"
            Case DayOfWeek.Sunday
                den = "nedele"
        End Select
        Return Application.StartupPath & "\" & den & ".ini"
    End Function

    ''' <summary>
    ''' The file holds five lines a session, as frmConfig writes them: name, source abbreviation,
    ''' source, session abbreviation, air time. They go row by row into frmValues' lists.
    ''' </summary>
    Sub NacistRelace()
        frmValues.lstNazevRelace.Items.Clear()
        frmValues.lstZkratkaZdroje.Items.Clear()
        frmValues.lstZdroje.Items.Clear()
        frmValues.lstZkratkaRelace.Items.Clear()
        frmValues.lstCasVysilani.Items.Clear()
        ComboBox1.Items.Clear()

        Dim soubor As String = SouborRelaci()
        If System.IO.File.Exists(soubor) = True Then
            Dim f As Integer = FreeFile()
            FileOpen(f, soubor, OpenMode.Input)
            Do Until EOF(f) = True
                frmValues.lstNazevRelace.Items.Add(LineInput(f))
                frmValues.lstZkratkaZdroje.Items.Add(LineInput(f))
                frmValues.lstZdroje.Items.Add(LineInput(f))
                frmValues.lstZkratkaRelace.Items.Add(LineInput(f))
                frmValues.lstCasVysilani.Items.Add(LineInput(f))
            Loop
            FileClose(f)
        End If

        For Each nazev In frmValues.lstNazevRelace.Items
            ComboBox1.Items.Add(nazev)
        Next
    End Sub

    Private Sub DateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.ValueChanged
        Call NacistRelace()
    End Sub

    ''' <summary>
    ''' The date data come from the chosen date; NazevSouboru also needs RelPrefix and RelCode.
    ''' </summary>
    Public Sub TemporaryData()
        Dim d As Date = DateTimePicker1.Value
        Dim ci As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
        My.Settings.varDD = d.ToString("dd", ci)
        My.Settings.varMM = d.ToString("MM", ci)
        My.Settings.varYY = d.ToString("yy", ci)
        My.Settings.varYYYY = d.ToString("yyyy", ci)
        My.Settings.Datum = d.ToString("dd.MM.yyyy", ci)
        My.Settings.DateDir = d.ToString("yyyyMMdd", ci)
        My.Settings.NazevSouboru = My.Settings.RelPrefix & d.ToString("yyMMdd", ci) & My.Settings.RelCode & ".txt"
        My.Settings.Save()
    End Sub

    'Výběr složky pro výstup
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        FolderBrowserDialog1.SelectedPath = TextBox1.Text
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            TextBox1.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    'Konfigurace relací pro den v týdnu zvoleného data; frmConfig sám uloží a restartuje program
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        frmConfig.Text = SouborRelaci()
        frmConfig.DataGridView1.Rows.Clear()
        frmConfig.DataGridView1.AllowUserToAddRows = True
        ' Grid columns: name, air time, source, source abbreviation, session abbreviation.
        For i = 0 To frmValues.lstNazevRelace.Items.Count - 1
            frmConfig.DataGridView1.Rows.Add(frmValues.lstNazevRelace.Items(i), frmValues.lstCasVysilani.Items(i), frmValues.lstZdroje.Items(i), frmValues.lstZkratkaZdroje.Items(i), frmValues.lstZkratkaRelace.Items(i))
        Next
        frmConfig.Show()
    End Sub

    'Zrušit ukončí program
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If ComboBox1.SelectedIndex = -1 Then
            MsgBox("Vyberte relaci", MsgBoxStyle.Information, "Program na přepis relací")
            Exit Sub
        End If
        If TextBox1.Text = "" Then
            MsgBox("Vyberte složku pro výstup", MsgBoxStyle.Information, "Program na přepis relací")
            Exit Sub
        End If

        Dim i As Integer = ComboBox1.SelectedIndex
        My.Settings.RelNazev = frmValues.lstNazevRelace.Items(i)
        My.Settings.RelPrefix = frmValues.lstZkratkaZdroje.Items(i)
        My.Settings.Zdroj = frmValues.lstZdroje.Items(i)
        My.Settings.RelCode = frmValues.lstZkratkaRelace.Items(i)
        My.Settings.RelCasVys = frmValues.lstCasVysilani.Items(i)
        My.Settings.Path = TextBox1.Text

        Call TemporaryData()
        System.IO.Directory.CreateDirectory(My.Settings.Path & "\" & My.Settings.DateDir)
        'Potvrzená relace je rozpracovaná, další spuštění v ní pokračuje
        My.Settings.RelFinished = False
        My.Settings.Save()

        Call OtevritForm1()
    End Sub
End Class
