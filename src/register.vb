' Runs a trial-and-activation check at startup, showing the days left and either opening Form1 or
' blocking play. Load reads or creates a key and install date in the registry, then calls fls,
' which reads back and rewrites two files in the application-data folder. Those files store the
' key, install date, a block flag, a flag and the last-run date at fixed character positions among
' random digits. A stored activation value skips the trial check, and each play path goes through
' pl.
Imports System.IO
Imports Microsoft.Win32

Public Class register

    Private i As Integer
    Public blok As Boolean = False
    Private blok_f As Boolean = False
    Private fp As String = ""
    Private pf As String = ""
    Private str_key As String
    Private str_key_reg As String
    Private datum As Date
    Private reg2 As RegistryKey
    Private str_file1, str_file2 As String
    ''' <summary>
    ''' Row 0 holds the fields read from the .sys file and row 1 those from the reversed .prg file;
    ''' columns 1 to 5 are key, install ticks, last-run ticks, block flag and the flag at position
    ''' 182, and column 0 only labels the row.
    ''' </summary>
    Private R(,) As String = New String(1, 5) {{"1", "", "", "", "", ""}, {"2", "", "", "", "", ""}}

    ''' <summary>
    ''' Written by fls at character 143; once Load sets it to "1", the rewritten files make every
    ''' later run blocked.
    ''' </summary>
    Private str_wr_bl As String = "0"
    Private str_wr_rg As String = "0"
    Private ann As String

    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf register_Load
    End Sub

    Private Sub register_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        lblName.Text = Application.ProductName
        lblVer.Text = _program.P.verze
        ' CreateDirectory returns the existing folder's info when it already exists, so this also
        ' works as a lookup.
        Dim slozka As String = Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)).FullName
        _program.P.reg_file_sys = Path.Combine(slozka, _program.P.pid & ".sys")
        _program.P.reg_file_prg = Path.Combine(slozka, _program.P.pid & ".prg")
        fp = _program.P.reg_file_sys : pf = _program.P.reg_file_prg
        reg2 = Registry.ClassesRoot.CreateSubKey(_program.P.reg_CR_key)
        str_key_reg = reg2.GetValue(_program.P.reg_var_gulf, "")
        ' With no key in the registry, a new key and today's date are created and saved; otherwise
        ' both are read back.
        If str_key_reg = "" Then
            ' První spuštění; existují-li už oba soubory, jde o smazané registry a fexists(0) blokuje.
            datum = Today
            str_key = Registrace.md5(Now.Ticks.ToString, typ_kodu.reg_cislo)
            fexists(0)
            reg2.SetValue(_program.P.reg_var_gulf, str_key)
            reg2.SetValue(_program.P.reg_var_template, datum.Ticks.ToString)
        Else
            str_key = str_key_reg
            datum = New Date(CLng(reg2.GetValue(_program.P.reg_var_template)))
        End If
        fls()
        txtReg.Text = str_key
        ann = Registrace.an(str_key)
        ' An activation value already stored for this key skips the whole trial check.
        If reg2.GetValue(_program.P.reg_var_filesystem, "") = Registrace.anr(ann) Then
            pl()
            Exit Sub
        End If
        ' The trial lasts 10 days from the stored date; installed 3 days ago gives 10 - 3 = 7 days
        ' left.
        Dim dny As Integer = 10 - DateDiff(DateInterval.Day, datum, Today)
        ' Blocks when a flag is set, the days have run out, either file's last-run date is later
        ' than today, or either file carries the "1" block flag.
        If blok Or dny <= 0 Or Today.Ticks < CLng(R(0, 3)) Or Today.Ticks < CLng(R(1, 3)) Or R(0, 4) = "1" Or R(1, 4) = "1" Then
            stav(0)
            cmdPlay.Enabled = False
            _program.P.blok()
            str_wr_bl = "1"
            ' The block flag is set before fexists(2) so that the recreated files carry "1" at
            ' position 143.
            fexists(2)
        Else
            stav(dny)
        End If
    End Sub

    Private Sub stav(ByVal num As Short)
        ProgressBar1.Value = num
        lblDay.Text = "Zbývá " & den(num)

    End Sub

    ''' <summary>
    ''' With both files present, mode 0 marks a fresh registry as blocked and mode 2 deletes and
    ''' rewrites both files; when either file is missing, fls recreates it.
    ''' </summary>
    Private Sub fexists(ByVal reg As Byte) 'kontrola zda-li existuje bin soubor a nastaveni blocked
        If File.Exists(fp) And File.Exists(pf) Then
            reg2.SetValue(_program.P.reg_var_docking, 4)
            If reg = 0 Then blok = True
            If reg = 2 Then
                File.Delete(fp)
                File.Delete(pf)
                fls()
            End If 'smazani obou souboru

        Else
            fls() ' pokud muj soubor neexistuje (.sys)
            reg2.SetValue(_program.P.reg_var_docking, 4)
        End If
    End Sub

    Private Sub fls()
        ' OpenOrCreate guarantees both files exist, possibly empty, before they are read.
        Dim fs2 As New FileStream(fp, FileMode.OpenOrCreate)
        fs2.Close()

        Dim fs22 As New FileStream(pf, FileMode.OpenOrCreate)
        fs22.Close()


        Dim fs As StreamReader
        Dim fsa As StreamReader

        fs = New StreamReader(fp)
        str_file1 = fs.ReadToEnd()
        fs.Close()

        If str_file1 <> vbNullString Then
            R(0, 1) = StrReverse(Mid(str_file1, 4, 10))
            R(0, 2) = StrReverse(Mid(str_file1, 57, 18))
            R(0, 3) = StrReverse(Mid(str_file1, 238, 18))
            R(0, 4) = Mid(str_file1, 143, 1)
            R(0, 5) = Mid(str_file1, 182, 1)
        End If
        fsa = New StreamReader(pf)
        str_file2 = fsa.ReadToEnd()
        fsa.Close()

        If str_file2 <> vbNullString Then
            ' The .prg file is stored reversed, so reversing it again lets the same offsets as the
            ' .sys file apply.
            str_file2 = StrReverse(str_file2)
            R(1, 1) = StrReverse(Mid(str_file2, 4, 10))
            R(1, 2) = StrReverse(Mid(str_file2, 57, 18))
            R(1, 3) = StrReverse(Mid(str_file2, 238, 18))
            R(1, 4) = Mid(str_file2, 143, 1)
            R(1, 5) = Mid(str_file2, 182, 1)
        End If

        Dim txap As String = ""
        Dim rn As Integer
        Dim fw As StreamWriter

        ' After each pass txap's length equals i - 1, so each marker lands at its own 1-based
        ' position: a 10-character key at i = 4 fills 4 to 13, i becomes 14, and a random digit
        ' fills position 14.
        i = 1
        Do
            If i = 4 Then
                txap = txap & StrReverse(str_key)
                i = i + str_key.Length
            End If
            If i = 57 Then
                txap = txap & StrReverse(datum.Ticks.ToString)
                i = i + (datum.Ticks.ToString.Length)
            End If
            If i = 143 Then
                txap = txap & str_wr_bl
            End If
            If i = 182 Then
                txap = txap & str_wr_rg
            End If
            If i = 238 Then
                txap = txap & StrReverse(Today.Ticks.ToString)
                i = i + (Today.ToString.Length)
            End If
            If i <> 4 And i <> 57 And i <> 143 And i <> 182 And i <> 238 Then
                ' The Integer conversion rounds, so a product such as 9.7 becomes 10 and is folded
                ' back to the digit 0.
                rn = Rnd() * 10
                If rn = 10 Then rn = 0
                txap = txap & rn
            End If
            i = i + 1
        Loop Until i > 1000

        ' Only an empty file gets new content, so data already stored is never overwritten here.
        If str_file1 = vbNullString Then
            fw = New StreamWriter(fp)
            fw.Write(txap.Substring(0, 942))
            fw.Close()
        End If
        File.SetAttributes(fp, CType(0, FileAttributes))
        ' Each timestamp is set between 1 and 366 days in the past; Rnd() = 0.5 gives 183.5 days
        ' back.
        File.SetCreationTime(fp, Today.AddDays((-365 * Rnd()) - 1))
        File.SetLastWriteTime(fp, Today.AddDays((-365 * Rnd()) - 1))
        File.SetLastAccessTime(fp, Today.AddDays((-365 * Rnd()) - 1))

        If str_file2 = vbNullString Then
            fw = New StreamWriter(pf)
            fw.Write(StrReverse(txap))
            fw.Close()
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Application.Exit()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        grp.Visible = Not grp.Visible
        If grp.Visible = True Then
            Button3.Text = "Zpět"
        Else
            Button3.Text = "Aktivovat"
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim p As Process = New Process()
        ' The key is appended to the page address, and Start hands the result to the shell to
        ' open.
        p.StartInfo.FileName = _program.P.www_act & str_key
        p.Start()

    End Sub

    Private Sub btnReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReg.Click
        ' Activation succeeds only when the typed text matches ann exactly; the value stored is
        ' derived from it, and Load compares against that.
        If txtAct.Text = ann Then
            reg2.SetValue(_program.P.reg_var_filesystem, Registrace.anr(ann))
            MessageBox.Show("Program byl úspěšně aktivován!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            pl()
        Else
            MessageBox.Show("Chybné aktivační číslo!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    Private Sub cmdPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlay.Click
        pl()
    End Sub
    ''' <summary>
    ''' Every path that lets the program run comes here, closing this form after Form1 is shown.
    ''' </summary>
    Private Sub pl()
        _program.P.act()
        Form1.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Picks the Czech plural form: 1 gives "1 den", 3 gives "3 dny", and 0 or 7 gives "dnů".
    ''' </summary>
    Private Function den(ByVal num As Integer)
        Dim ni As String = ""
        Select Case num
            Case Is = 1
                ni = "den"
            Case 2 To 4
                ni = "dny"
            Case Else
                ni = "dnů"
        End Select

        Return num & " " & ni
    End Function

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim p As Process = New Process()
        p.StartInfo.FileName = _program.P.www_page
        p.Start()


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Text = "asd"
    End Sub
End Class
