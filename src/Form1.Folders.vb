' Drives the folder browser on the main form: at load it checks the program flags, opens or
' creates the application's registry key and picks the start folder, then fills the option lists
' and loads the folder. nacti is the single path for changing folders. It sets the shared pth
' field, writes LastPath to the registry, lists subfolders in lv and image files in lvImage.
Imports System.IO
Imports Microsoft.Win32
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Escape stops tmr by disabling it. The form only receives this if KeyPreview is on or it has
    ''' focus.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            tmr.Enabled = False
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If _program.reg_act = False Or _program.reg_blok = True Then
            Application.Exit()
        End If
        Me.Text = Application.ProductName
        ' The key is opened writable because ProgramPath and LastPath are written to it later.
        reg = Registry.LocalMachine.OpenSubKey("Software\Drametor\" & Application.ProductName, True)
        If reg Is Nothing Then
            reg = Registry.LocalMachine.CreateSubKey("Software\Drametor\" & Application.ProductName)
            ' With no saved settings, browsing starts at the root of the drive the program runs
            ' from.
            pth = Directory.GetDirectoryRoot(Application.StartupPath)
        Else
            'Načtení z registrů
            nacti_registry()
            If Not Directory.Exists(pth) Then pth = Directory.GetDirectoryRoot(Application.StartupPath)
        End If
        ' inicializace and nacti both use reg, so they must run after it is opened or created
        ' here.
        reg.SetValue("ProgramPath", Application.ExecutablePath)
        'Načtení z registrů
        inicializace()
        'Načtení složky/obrázků
        nacti("", nacti_typ.Vse)
        tt.SetToolTip(lblInfo, "Otevřít")
    End Sub
    ''' <summary>
    ''' Any exception, such as a stored index outside a list's range, shows one message and skips
    ''' every step after it.
    ''' </summary>
    Private Sub inicializace()
        Try
            tsRotLeft.Text = "Otočit o 90° doleva"
            tsRotRight.Text = "Otočit o 90° doprava"
            tbLeft.Text = "Zpět"
            tbRight.Text = "Vpřed"
            tbOpt.Text = "Nastavení"
            lblInfoDim.Text = "Není"
            For i = 0 To TextFormat.GetUpperBound(0)
                ' Each entry is the current time rendered in one TextFormat pattern, so users pick
                ' a format by example.
                cbTextFormat.Items.Add(DateTime.Now.ToString(TextFormat(i)))
            Next
            ' A missing value returns the default -1, which is numeric, so the fallback default is
            ' applied. Only a stored non-numeric value leaves the selection unset.
            If IsNumeric(reg.GetValue("TextFormat", -1)) Then cbTextFormat.SelectedIndex = reg.GetValue("TextFormat", 0)

            nacti_profily(reg.GetValue("Profiles", Nothing))
            cbQuality.Items.Add("Nízká")
            cbQuality.Items.Add("Střední")
            cbQuality.Items.Add("Vysoká")
            If IsNumeric(reg.GetValue("ImageQuality", -1)) Then cbQuality.SelectedIndex = reg.GetValue("ImageQuality", 2)

            tt.SetToolTip(rdTextAlTL, "Doleva nahoru")
            tt.SetToolTip(rdTextAlTR, "Doprava nahoru")
            tt.SetToolTip(rdTextAlBL, "Doleva dolů")
            tt.SetToolTip(rdTextAlBR, "Doprava dolů")
            For i = 0 To TextSize.GetUpperBound(0)
                ' TextSize is two-dimensional, and only its first column is shown.
                cbFontSize.Items.Add(TextSize(i, 0))
            Next
            If IsNumeric(reg.GetValue("TextSize", -1)) Then cbFontSize.SelectedIndex = reg.GetValue("TextSize", 2)

            cbRotate.Items.Add("90° vpřed")
            cbRotate.Items.Add("180° vpřed")
            cbRotate.Items.Add("270° vpřed")
            cbRotate.Items.Add("90° zpět")
            cbRotate.Items.Add("180° zpět")
            cbRotate.Items.Add("270° zpět")
            If IsNumeric(reg.GetValue("RotateDegree", -1)) Then cbRotate.SelectedIndex = reg.GetValue("RotateDegree", 2)

            cbSizeProc.Items.Add("px")
            cbSizeProc.Items.Add("%")
            If IsNumeric(reg.GetValue("Unit", 0)) Then cbSizeProc.SelectedIndex = reg.GetValue("Unit", 0)
        Catch ex As Exception
            MessageBox.Show("Chyba při načítání z registrů Windows!", "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub lv_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.DoubleClick
        ' The focused item's text is either a subfolder name or "..".
        nacti(lv.FocusedItem.Text, nacti_typ.Vse)
    End Sub

    Private Sub nacti(ByVal slozka As String, ByVal co As nacti_typ)
        lblProgress.Text = "Načítání složky"
        Dim cesta As String
        If slozka <> Nothing Then
            If slozka = ".." Then
                ' Going up drops the trailing separator first, so that the last segment is the
                ' folder being left. For example, "C:\Foto\Leto\" gives lvPredchozi "Leto" and
                ' cesta "C:\Foto\". pth itself keeps it, in case the parent can't be read.
                cesta = pth
                If cesta.Substring(cesta.Length - 1) = Path.DirectorySeparatorChar Then cesta = cesta.Substring(0, cesta.Length - 1)
                lvPredchozi = cesta.Substring(cesta.LastIndexOf(Path.DirectorySeparatorChar) + 1)
                cesta = cesta.Substring(0, cesta.LastIndexOf(Path.DirectorySeparatorChar) + 1)
            Else
                ' This assumes pth ends with a separator, which holds because root paths and the
                ' cesta values built here end with one.
                cesta = pth & slozka & "\"
            End If
        Else
            cesta = pth
        End If
        Dim d As New IO.DirectoryInfo(cesta)
        Dim d_item As ListViewItem
        Dim lvSel As Boolean = False
        Try
            Dim d1() As IO.DirectoryInfo = d.GetDirectories
            ' pth changes only after GetDirectories succeeds, so an unreadable folder leaves the
            ' current folder and lists as they were.
            pth = d.FullName
            lv.Items.Clear()

            ' ".." is offered everywhere except at the drive root.
            If pth <> d.Root.ToString Then lv.Items.Add("..", 1)
            For Each dr As IO.DirectoryInfo In d1
                d_item = lv.Items.Add(dr.Name, 0)
                ' After going up, this reselects the folder just left, for example "Leto" in
                ' "C:\Foto\".
                If dr.Name = lvPredchozi Then
                    d_item.Focused = True : d_item.Selected = True : lvSel = True
                End If
            Next dr
            ' If no folder was reselected, only focus moves to the first item, and nothing is
            ' selected.
            If lvSel = False And lv.Items.Count > 0 Then lv.Items(0).Focused = True
            lblFolderCount.Text = sklon(lv.Items.Count, "složka")
            stPath.Text = pth
            reg.SetValue("LastPath", pth)

            If co = nacti_typ.Vse Then
                Dim fi() As IO.FileInfo = d.GetFiles
                lvImage.Items.Clear() : imList.Images.Clear()
                i = 0
                For Each fl As IO.FileInfo In fi
                    ' Extensions are lowercased first, so ".JPG" also matches.
                    If fl.Extension.ToLower = ".jpg" Or fl.Extension.ToLower = ".bmp" Or
                       fl.Extension.ToLower = ".png" Or fl.Extension.ToLower = ".gif" Then
                        d_item = lvImage.Items.Add(fl.Name)
                        ' The item's Name holds the full path, so the file can be found later
                        ' without rebuilding it from pth.
                        d_item.Name = fl.FullName
                        i += 1
                    End If
                Next
                If lvImage.Items.Count > 0 Then
                    lvImage.Items(0).Focused = True : lvImage.Items(0).Selected = True : lvImage.Focus() : SHOWimgPrev()
                End If
                ' Focus goes to lvImage for the preview, then back to the folder list.
                lv.Focus()
                lblFilesCount.Text = sklon(lvImage.Items.Count, "soubor")
            End If
            lblProgress.Text = ""
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Chyba", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
End Class
