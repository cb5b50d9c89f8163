' The main window of a system tuning tool that runs from the tray. At start it refuses to run as a
' second copy and loads its interface texts from an INI file in the language stored under the
' program's registry key. It then writes zero values for several Direct3D settings, optionally
' stops the uxsms service, and launches a bundled helper executable. The kontrol and controler
' timers watch that helper and relaunch it when it exits, while background threads download an
' update INI file whose version the updater timer compares with the running one. Closing the
' window only hides it to the tray; real exits go through kompletkonec, which undoes the Direct3D
' values and ends the helper.
Imports Microsoft.Win32
Imports System.Threading
Imports System.IO
Partial Public Class Form1
    ''' <summary>
    ''' True only when all seven Direct3D writes in OptimizeTask succeeded; the status line is
    ''' rebuilt from it again when the language changes.
    ''' </summary>
    Dim allregok As Boolean
    ''' <summary>
    ''' Written by startovrnow on a background thread and read by kontrol_Tick, checkovr and the
    ''' language handler; controler_Tick clears it when the helper has stopped, which makes kontrol
    ''' relaunch it.
    ''' </summary>
    Dim launchok As Boolean
    ''' <summary>
    ''' Directory of the running executable; several methods recompute it before building paths from
    ''' it.
    ''' </summary>
    Dim apppath As String
    Dim runpath As String
    Dim lng_select_external As Boolean
    ''' <summary>
    ''' CheckUpdates value read at start; a missing value counts as 1, so update checks are on by
    ''' default.
    ''' </summary>
    Dim chupdt As Boolean
    Dim lang_preload As String
    ''' <summary>
    ''' Either "Czech" or "English" once lngchange has run; it selects the INI section for texts and
    ''' which news key update_dwn reads.
    ''' </summary>
    Public lang As String
    Dim reklama_string As String
    ''' <summary>
    ''' MinimizeOnStart value read at start; Form1_Shown hides the window again when it is set.
    ''' </summary>
    Dim minstart As Boolean
    ''' <summary>
    ''' Mirrors the KillAero setting; when True, kompletkonec starts the uxsms service again on
    ''' exit.
    ''' </summary>
    Dim aerokiller As Boolean
    Dim stopaeronow As System.Threading.Thread
    Dim ovrstarter As System.Threading.Thread
    Dim startaeronow As System.Threading.Thread
    ' The last update download started, so that turning update checks off can stop it.
    Dim updth As System.Threading.Thread
    ' Only one update download at a time: they all write and read the same file.
    Dim stahovanizamek As New Object
    ''' <summary>
    ''' Relaunch attempts made by kontrol_Tick; after four, kontrol stops retrying and reports
    ''' failure. Only OptimizeTask resets it.
    ''' </summary>
    Dim ovrstartcount As Integer
    ''' <summary>
    ''' True while a controlhelper thread is waiting on the helper, so controler_Tick does not start
    ''' a second waiter on each tick.
    ''' </summary>
    Dim helperbezi As Boolean
    ''' <summary>
    ''' Message texts filled by lngchange from the language file and shown later in status labels
    ''' and message boxes.
    ''' </summary>
    Dim regstatuserror_label As String
    Dim regstatusok_label As String
    Dim endmsg_label As String
    Dim endmsg_title_label As String
    Dim endupdates_label As String
    Dim endupdates_title_label As String
    Dim ovr_starting_label As String
    Dim ovr_ok_label As String
    Dim ovr_critical_error_label As String
    Dim ovrmsg_label As String
    Dim ovrmsg_title_label As String
    Dim indstantupdt_label As String
    Dim dxupdtmsg_label As String
    Dim dxupdtmsg_title_label As String
    Public aboutversion_label As String
    Public aboutversion_title_label As String
    ''' <summary>
    ''' True while update_dwn holds the download lock; updater_downloader_Tick starts no new
    ''' download while it is set.
    ''' </summary>
    Dim stahovaniupdatujizbezi As Boolean
    ''' <summary>
    ''' True once startovrnow has launched the helper; controlhelper sets it back to False when the
    ''' helper exits or none is found.
    ''' </summary>
    Dim ovrrun As Boolean
    ''' <summary>
    ''' When True, updater_Tick opens no update dialog and updater_downloader_Tick starts no
    ''' downloads; enabling update checks resets it to False.
    ''' </summary>
    Public update_ne As Boolean
    ''' <summary>
    ''' Newest version read from the downloaded INI file, Nothing until the first download has been
    ''' parsed. A missing key yields the running version, so no update is offered.
    ''' </summary>
    Public novaverze As String
    ''' <summary>
    ''' News text for the new version in the current language, read from the same downloaded file.
    ''' </summary>
    Public novinky As String

    Private Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Long
    Private Declare Function IsIconic Lib "user32" (ByVal hWnd As Long) As Long
    Private Declare Function ShowWindow Lib "user32" (ByVal lhWnd As Long, ByVal nCmdShow As Long) As Long

    Private Const SW_SHOWNORMAL = 1

    Private Declare Function SetForegroundWindow _
    Lib "user32" (ByVal hWnd As Long) As Long
    ''' <summary>
    ''' Window message for a left press in the non-client area, sent with HTCAPTION so Windows
    ''' treats it as a press on the title bar.
    ''' </summary>
    Const WM_NCLBUTTONDOWN = &HA1
    Const HTCAPTION = 2
    ''' <summary>
    ''' Window class style that gives the borderless form a drop shadow.
    ''' </summary>
    Const CS_DROPSHADOW = &H20000
    Private sAppName$
    Private sAppPath$

    ''' <summary>
    ''' The form has no border, so a left press on it is passed to Windows as a press on the caption
    ''' (WM_NCLBUTTONDOWN with HTCAPTION). This lets the window be dragged. Capture must be
    ''' released first, or the form keeps the mouse and the drag never starts.
    ''' </summary>
    Private Overloads Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        Me.Capture = False
        Me.DefWndProc(Message.Create(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, IntPtr.Zero))
    End Sub


    ''' <summary>
    ''' Adds the drop-shadow class style on OS version 5.1 and later. For example, 5.0 gets no
    ''' shadow, while 5.1 and any 6.x version get it.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cParams As CreateParams = MyBase.CreateParams


            Dim iOSVersion As System.Version = System.Environment.OSVersion.Version


            If iOSVersion.Major >= 5 Then
                ' Major version 5 needs a minor version above 0: 5.0 falls through without the
                ' style, 5.1 and 5.2 get it.
                If iOSVersion.Major = 5 Then

                    If iOSVersion.Minor > 0 Then

                        cParams.ClassStyle = cParams.ClassStyle Or CS_DROPSHADOW
                    End If
                ElseIf iOSVersion.Major > 5 Then
                    cParams.ClassStyle = cParams.ClassStyle Or CS_DROPSHADOW
                End If
            End If


            Return cParams
        End Get
    End Property
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Mono raises Load again each time the window's handle is recreated, as a ShowInTaskbar
        ' change does (on exit, on restore from the tray); the start-up runs once.
        RemoveHandler MyBase.Load, AddressOf Form1_Load
        ' A second copy warns in both languages and stops at once with End, before any setting is
        ' touched.
        If AlreadyRunning() Then
            MessageBox.Show("Program je již spuštěn. / Program si already running!", _
                            "D3Dbooster: upozornění / warning", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Warning)
            ' The tray icon is hidden before End stops the process, so no stale icon is left in
            ' the tray.
            NotifyIcon1.Visible = False
            End
        Else
            NotifyIcon1.Visible = True
        End If


        ' All start-up work runs here on the window's thread before Dialog2 is shown without
        ' blocking.
        Call OptimizeTask() 'SPUSTÍ CELÝ PROCES OPTIMALIZACE PO SPUŠTĚNÍ
        Dialog2.Show()
    End Sub
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only a close the user asks for is turned into hiding to the tray. Closes for other
        ' reasons, such as Windows shutting down, go ahead, so real exits still end the program.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Visible = False
            NotifyIcon1.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Finds every process with this one's name, itself included. It reports True only when another
    ''' of them started earlier. For example, with copies started at t=1 and t=2, the second sees
    ''' one earlier start and stops; the first sees none and keeps running.
    ''' </summary>
    Private Function AlreadyRunning() As Boolean
        Dim curr As Process = Process.GetCurrentProcess
        Dim procname As String = curr.ProcessName
        Dim prcs() As Process = Process.GetProcessesByName(procname)
        ' Only this process has the name, so no other copy runs.
        If prcs.Length = 1 Then
            Return False
        Else
            For i = 0 To prcs.Length - 1
                If prcs(i).StartTime < curr.StartTime Then
                    Return True
                End If
            Next
        End If

        Return False
    End Function
    ''' <summary>
    ''' Decides the interface language, checks that the language file matches this build, and then
    ''' fills every visible text and every stored message string from that file.
    ''' </summary>
    Private Sub lngchange()
        'KONTROLA A NAČTENÍ LOKACE
        My.Computer.Registry.LocalMachine.CreateSubKey("SOFTWARE\D3Dbooster").Close()
        lng_select_external = True
        lng_select.Enabled = False
        Try
            ' A missing value yields NOT_FOUND; on a read error lang_preload keeps its earlier
            ' value.
            lang_preload = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
        "Language", "NOT_FOUND")
        Catch ex As Exception

        End Try

        If lang_preload = "Czech" Then
            lang = "Czech"
            lng_select.SelectedItem = "Čeština"
        ElseIf lang_preload = "English" Then
            lang = "English"
            lng_select.SelectedItem = "English"
        Else
            ' Any value other than Czech or English is removed and the language dialog is shown
            ' modally. The tray icon is hidden while it is open, and afterwards lang is used as it
            ' stands.
            Try
                Dim rkkeyy As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\D3Dbooster", True)
                rkkeyy.DeleteValue("Language", False)
                rkkeyy.Close()
            Catch ex As Exception

            End Try
            NotifyIcon1.Visible = False
            lng_selectbox.ShowDialog()
            NotifyIcon1.Visible = True
        End If
        'KONEC KONTROLY A NAČTENÍ LOKACE

        'NAČTENÍ LOKACE

        Dim secname As String
        ' Only Czech and English map to a section of the language file.
        If lang = "Czech" Then
            secname = "Language_Czech"
        ElseIf lang = "English" Then
            secname = "Language_English"
        End If
        Try
            apppath = New System.IO.FileInfo(System.Windows.Forms.Application.ExecutablePath).DirectoryName

            'VÍCE KONTROLA ZDA JIŽ JE SOUBOR POŠKOZEN
            Dim langchck As IniFile = New IniFile(apppath & "\Language.dat")
            Dim langerror As Boolean
            If Not My.Application.Info.Version.ToString = langchck.GetString("Language_INI", "version", "NOT_FOUND") Then langerror = True
            If Not langchck.GetString("Language_INI", "revision", "NOT_FOUND") = "CH01" Then langerror = True
            If Not langchck.GetString("Language_INI", "check", "NOT_FOUND") = "0x215" Then langerror = True
            ' Exceptions raised while reading these three keys are swallowed by the Catch below,
            ' so only a clean read with wrong values ends the program here.
            If langerror Then
                NotifyIcon1.Visible = False
                MsgBox("Porušený či nesprávný soubor Language.dat. / Bad or corrupted file Language.dat!", MsgBoxStyle.Critical, "D3Dbooster: Kritická chyba / Critical error")
                End
            End If
            'VÍCE KONEC KONTROLY
        Catch ex As Exception

        End Try

        Try
            apppath = New System.IO.FileInfo(System.Windows.Forms.Application.ExecutablePath).DirectoryName
            ' Each text is looked up in the chosen section with NOT_FOUND passed as the fallback.
            ' Controls of the updateready form get their texts here too.
            Dim lng As IniFile = New IniFile(apppath & "\Language.dat")
            opt_label.Text = lng.GetString(secname, "opt_label", "NOT_FOUND")
            set_label.Text = lng.GetString(secname, "set_label", "NOT_FOUND")
            more_label.Text = lng.GetString(secname, "more_label", "NOT_FOUND")
            about_label.Text = lng.GetString(secname, "about_label", "NOT_FOUND")
            reportbug_label.Text = lng.GetString(secname, "reportbug_label", "NOT_FOUND")
            weblick_label.Text = lng.GetString(secname, "weblick_label", "NOT_FOUND")
            instantupdate.Text = lng.GetString(secname, "instantupdate", "NOT_FOUND")
            closeall.Text = lng.GetString(secname, "closeall", "NOT_FOUND")
            minnow.Text = lng.GetString(secname, "minnow", "NOT_FOUND")
            ObnovitToolStripMenuItem.Text = lng.GetString(secname, "ObnovitToolStripMenuItem", "NOT_FOUND")
            UkončitToolStripMenuItem.Text = lng.GetString(secname, "UkončitToolStripMenuItem", "NOT_FOUND")
            opt_pan_label.Text = lng.GetString(secname, "opt_pan_label", "NOT_FOUND")
            status_label.Text = lng.GetString(secname, "status_label", "NOT_FOUND")
            reg_label.Text = lng.GetString(secname, "reg_label", "NOT_FOUND")
            d3dovr_label.Text = lng.GetString(secname, "d3dovr_label", "NOT_FOUND")
            tip_label.Text = lng.GetString(secname, "tip_label", "NOT_FOUND")
            tip_1.Text = lng.GetString(secname, "tip_1", "NOT_FOUND")
            tip_2.Text = lng.GetString(secname, "tip_2", "NOT_FOUND")
            tip_3.Text = lng.GetString(secname, "tip_3", "NOT_FOUND")
            set_pan_label.Text = lng.GetString(secname, "set_pan_label", "NOT_FOUND")
            killaero.Text = lng.GetString(secname, "killaero", "NOT_FOUND")
            checkupdate.Text = lng.GetString(secname, "checkupdate", "NOT_FOUND")
            minimizeonstart.Text = lng.GetString(secname, "minimizeonstart", "NOT_FOUND")
            more_pan_label.Text = lng.GetString(secname, "more_pan_label", "NOT_FOUND")
            dx_updater.Text = lng.GetString(secname, "dx_updater", "NOT_FOUND")
            gotoweb_button.Text = lng.GetString(secname, "gotoweb_button", "NOT_FOUND")
            updateready.Text = lng.GetString(secname, "updateready", "NOT_FOUND")
            updateready.updateinfo1_label.Text = lng.GetString(secname, "updateinfo1_label", "NOT_FOUND")
            updateready.updateinfo2_label.Text = lng.GetString(secname, "updateinfo2_label", "NOT_FOUND")
            updateready.actualver_label.Text = lng.GetString(secname, "actualver_label", "NOT_FOUND")
            updateready.newver_label.Text = lng.GetString(secname, "newver_label", "NOT_FOUND")
            updateready.newsinnewver_label.Text = lng.GetString(secname, "newsinnewver_label", "NOT_FOUND")
            updateready.updatenote_label.Text = lng.GetString(secname, "updatenote_label", "NOT_FOUND")
            updateready.OK_Button.Text = lng.GetString(secname, "OK_Button", "NOT_FOUND")
            updateready.No_Button.Text = lng.GetString(secname, "No_Button", "NOT_FOUND")
            updateready.Later_Button.Text = lng.GetString(secname, "Later_Button", "NOT_FOUND")
            ' These strings are not shown yet; they are kept for the status labels and message
            ' boxes used later.
            regstatusok_label = lng.GetString(secname, "regstatusok_label", "NOT_FOUND")
            regstatuserror_label = lng.GetString(secname, "regstatuserror_label", "NOT_FOUND")
            endmsg_label = lng.GetString(secname, "endmsg_label", "NOT_FOUND")
            endmsg_title_label = lng.GetString(secname, "endmsg_title_label", "NOT_FOUND")
            endupdates_label = lng.GetString(secname, "endupdates_label", "NOT_FOUND")
            endupdates_title_label = lng.GetString(secname, "endupdates_title_label", "NOT_FOUND")
            ovr_starting_label = lng.GetString(secname, "ovr_starting_label", "NOT_FOUND")
            ovr_ok_label = lng.GetString(secname, "ovr_ok_label", "NOT_FOUND")
            ovr_critical_error_label = lng.GetString(secname, "ovr_critical_error_label", "NOT_FOUND")
            ovrmsg_label = lng.GetString(secname, "ovrmsg_label", "NOT_FOUND")
            ovrmsg_title_label = lng.GetString(secname, "ovrmsg_title_label", "NOT_FOUND")
            indstantupdt_label = lng.GetString(secname, "indstantupdt_label", "NOT_FOUND")
            dxupdtmsg_label = lng.GetString(secname, "dxupdtmsg_label", "NOT_FOUND")
            dxupdtmsg_title_label = lng.GetString(secname, "dxupdtmsg_title_label", "NOT_FOUND")
            aboutversion_label = lng.GetString(secname, "aboutversion_label", "NOT_FOUND")
            aboutversion_title_label = lng.GetString(secname, "aboutversion_title_label", "NOT_FOUND")
            lng_label.Text = lng.GetString(secname, "lng_label", "NOT_FOUND")

        Catch ex As Exception
            ' A read failure is reported but does not end the program; texts not yet set keep
            ' their old values.
            NotifyIcon1.Visible = False
            MsgBox("Chyba při čtení souboru Language.dat. / Error when reading file Language.dat!", MsgBoxStyle.Critical, "D3Dbooster: Kritická chyba / Critical error")
        End Try
        ' The language box is enabled again only after all texts are loaded.
        lng_select_external = False
        lng_select.Enabled = True
    End Sub

    ''' <summary>
    ''' Start-up sequence run once from Form1_Load. It loads the language, restores the three saved
    ''' options, writes the Direct3D values and starts the first helper launch. The kontrol timer is
    ''' enabled last, so its checks begin only after the first launch thread has started.
    ''' </summary>
    Private Sub OptimizeTask()
        My.Computer.Registry.LocalMachine.CreateSubKey("SOFTWARE\D3Dbooster").Close() 'DŮLEŽITÉ KVŮLI KONTROLE

        'KONTROLA A NAČTENÍ LOKACE
        Call lngchange()

        Try
            apppath = New System.IO.FileInfo(System.Windows.Forms.Application.ExecutablePath).DirectoryName
            ' Any update file left by a previous run is removed, so it cannot be read before a
            ' fresh download.
            My.Computer.FileSystem.DeleteFile(apppath + "\d3dboostercheck.ini")
        Catch ex As Exception

        End Try

        'DETEKCE SPUŠTĚNÍ UPDATE KONTROLY 
        Try
            chupdt = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
             "CheckUpdates", 1)
            ' Checking the box raises checkupdate_CheckedChanged_2, which writes CheckUpdates and
            ' starts its own download thread. Together with the one started below, two downloads
            ' can be queued; the lock in update_dwn runs them one after the other.
            If chupdt Then checkupdate.Checked = True
        Catch ex As Exception

        End Try

        'PŘI POUŽITÍ PO SPUŠTĚNÍ OPTIMALIZACE SPUSTÍ TAKÉ KONTROLU AKTUALIZACÍ POKUD JE MÍT POVOLENO
        If chupdt Then
            ' First download runs on a background thread, so start-up does not wait for the
            ' network.
            updth = New System.Threading.Thread(AddressOf update_dwn)
            updth.IsBackground = True
            updth.Start()
            ' updater_downloader repeats downloads and updater polls the result; both stay off
            ' when checks are disabled.
            updater_downloader.Enabled = True
            updater.Enabled = True
        Else
            updater_downloader.Enabled = False
            updater.Enabled = False
        End If

        'DETEKCE MINIMALIZACE PO STARTU
        Try
            minstart = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
            "MinimizeOnStart", 0)
            ' Form1_Resize turns Minimized straight back into Normal, so hiding here depends on
            ' Visible and ShowInTaskbar; showing the form after Load makes it visible again, so
            ' Form1_Shown hides it once more. Setting the box also runs
            ' minimizeonstart_CheckedChanged_2, which writes the same value back.
            If minstart Then
                Me.minimizeonstart.Checked = True
                Me.WindowState = FormWindowState.Minimized
                Me.Visible = False
                Me.ShowInTaskbar = False
                NotifyIcon1.Visible = True
            End If
        Catch ex As Exception

        End Try

        Try
            aerokiller = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
                    "KillAero", 0)
            ' Checking the box raises killaero_CheckedChanged_2, which also starts a thread that
            ' stops the service, besides the one started below.
            If aerokiller Then killaero.Checked = True
        Catch ex As Exception
        End Try
        If aerokiller Then
            stopaeronow = New System.Threading.Thread(AddressOf stopaero)
            stopaeronow.IsBackground = True
            stopaeronow.Start()
        End If

        'ZVYŠOVÁNÍ VÝKONU V HRÁCH + ODLEHČENÍ GRAFICKÉ KARTY D3DOVERRIDER

        ovrstartcount = 0

        'ZAPISUJE DO REGISTRŮ
        Try
            ' Each Direct3D value is written as 0. An exception on any write, for example without
            ' rights to HKEY_LOCAL_MACHINE, skips the remaining writes and marks the result as
            ' failed; values already written stay.
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Direct3D", _
                        "DisableDP2", 0)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Direct3D", _
                        "DisableAGPSupport", 0)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Direct3D", _
                        "DisableInactivate", 0)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Direct3D", _
                        "ModeXOnly", 0)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Direct3D", _
                        "SoftwareOnly", 0)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Direct3D", _
                        "DisableMMX", 0)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Direct3D", _
                        "DisableWiderSurfaces", 0)
            allregok = True
        Catch ex As Exception
            allregok = False
        End Try

        'ZOBRAZUJE VÝSLEDEK ZÁPISU DO REGISTRŮ


        If allregok Then
            ' The status line shows the result in the loaded language, green for success and red
            ' for failure.
            Me.reg_status.Text = regstatusok_label
            Me.reg_status.ForeColor = Color.Lime
        Else
            Me.reg_status.Text = regstatuserror_label
            Me.reg_status.ForeColor = Color.Red
        End If

        'ODLEHČENÍ GRAFICKÉ KARTY BALÍČKEM D3DOVERRIDER

        ovrstarter = New System.Threading.Thread(AddressOf startovrnow)
        ovrstarter.IsBackground = True
        ovrstarter.Start()
        kontrol.Enabled = True
    End Sub
    ''' <summary>
    ''' Undoes the Direct3D values, ends every helper process and then stops the whole program with
    ''' End. Every exit path runs it on the window's thread.
    ''' </summary>
    Public Sub kompletkonec()
        Dim d3d0counter As Integer = 0


        ' The service is started again only when it was being stopped, so an exit leaves it
        ' running.
        If aerokiller = True Then
            startaeronow = New System.Threading.Thread(AddressOf startaero)
            startaeronow.IsBackground = True
            startaeronow.Start()

        End If

        Try
            ' DeleteValue without its second argument throws when a value is missing, and the
            ' Catch then skips the deletions after it. The order of the seven calls therefore
            ' decides which values can still be removed.
            Dim rkkeyy As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Direct3D", True)
            rkkeyy.DeleteValue("DisableAGPSupport")
            rkkeyy.DeleteValue("DisableDP2")
            rkkeyy.DeleteValue("DisableInactivate")
            rkkeyy.DeleteValue("DisableMMX")
            rkkeyy.DeleteValue("DisableWiderSurfaces")
            rkkeyy.DeleteValue("ModeXOnly")
            rkkeyy.DeleteValue("SoftwareOnly")

        Catch ex As Exception

        End Try

        Try
            Dim prs As Process()
            ' Every helper process found by name is ended before the program stops.
            prs = Process.GetProcessesByName("D3Doverrider")
            Dim p As Process
            For Each p In prs

                p.Kill()
                p.CloseMainWindow()
                d3d0counter = d3d0counter + 1


            Next
            If d3d0counter > 0 Then
            End If
        Catch ex As Exception

        End Try
        End
    End Sub

    ''' <summary>
    ''' Both minimize controls call Close, which Form1_FormClosing turns into hiding the window to
    ''' the tray.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles minnow.Click, minimal.Click
        Me.Close()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub closeall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closeall.Click
        ' The confirmation defaults to No, so pressing Enter keeps the program running.
        Dim endmsg As MsgBoxResult = MsgBox(endmsg_label, _
             MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, _
             endmsg_title_label)
        If endmsg = MsgBoxResult.Yes Then
            If killaero.Checked = True Then
                startaeronow = New System.Threading.Thread(AddressOf startaero)
                startaeronow.IsBackground = True
                startaeronow.Start()
            End If
            ' The window is put out of sight, then kompletkonec ends the program on this thread:
            ' under Mono, End on another thread while this one works on the window can hold the
            ' exit up for 40 seconds.
            Me.Activate()
            NotifyIcon1.Visible = False
            Me.ShowInTaskbar = False
            Me.WindowState = FormWindowState.Minimized
            kompletkonec()
        End If
    End Sub


    ''' <summary>
    ''' Starts the uxsms service with net start. It runs on a background thread; a failure to launch
    ''' the command is ignored.
    ''' </summary>
    Private Sub startaero()
        Try
            Shell("net start uxsms", AppWinStyle.MinimizedFocus)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Stops the uxsms service with net stop, under the same rules as startaero.
    ''' </summary>
    Private Sub stopaero()
        Try
            Shell("net stop uxsms", AppWinStyle.MinimizedFocus)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Restores the window from the tray. Taskbar presence is restored before visibility, and
    ''' Form1_Resize keeps the state Normal.
    ''' </summary>
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick

        Me.ShowInTaskbar = True
        Me.WindowState = FormWindowState.Normal
        Me.Visible = True
        Me.Activate()

    End Sub

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ObnovitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ObnovitToolStripMenuItem.Click

        Me.ShowInTaskbar = True
        Me.Visible = True
        Me.WindowState = FormWindowState.Normal
        Me.Activate()

    End Sub

    ''' <summary>
    ''' Same exit path as closeall_Click, reached from the tray menu; the answer defaults to No.
    ''' </summary>
    Private Sub UkončitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UkončitToolStripMenuItem.Click
        Dim tray_endmsg As MsgBoxResult = MsgBox(endmsg_label, _
             MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, _
             endmsg_title_label)
        If tray_endmsg = MsgBoxResult.Yes Then
            If killaero.Checked = True Then
                startaeronow = New System.Threading.Thread(AddressOf startaero)
                startaeronow.IsBackground = True
                startaeronow.Start()
            End If
            ' As in closeall_Click, kompletkonec ends the program on this thread.
            NotifyIcon1.Visible = False
            Me.WindowState = FormWindowState.Minimized
            kompletkonec()
        End If

    End Sub

    Private Sub minimizeonstart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If minimizeonstart.Checked = True Then
            Try
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
                        "MinimizeOnStart", 1)
            Catch ex As Exception

            End Try
        Else
            Try
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
                            "MinimizeOnStart", 0)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub checkupdate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If checkupdate.Checked = True Then
            Try
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
                            "CheckUpdates", 1)
            Catch ex As Exception

            End Try
            updth = New System.Threading.Thread(AddressOf update_dwn)
            updth.IsBackground = True
            updth.Start()
            updater_downloader.Enabled = True
            updater.Interval = 2000
            updater.Enabled = True
            update_ne = False
        Else

            Dim checkupdates_end As MsgBoxResult = MsgBox(endupdates_label, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, endupdates_title_label)
            If checkupdates_end = MsgBoxResult.Yes Then
                Try
                    My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
                                "CheckUpdates", 0)
                Catch ex As Exception

                End Try
                instantupdate.Visible = False
                Try
                    updth.Abort()
                Catch ex As Exception

                End Try

                updater_downloader.Enabled = False
                updater.Enabled = False
            Else
                checkupdate.Checked = True

            End If
        End If
    End Sub

    Private Sub killaero_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If killaero.Checked = True Then
            Try
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
                                         "KillAero", 1)
                aerokiller = True
                stopaeronow = New System.Threading.Thread(AddressOf stopaero)
                stopaeronow.IsBackground = True
                stopaeronow.Start()

            Catch ex As Exception

            End Try
        Else
            Try
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
                                         "KillAero", 0)
                aerokiller = False
                startaeronow = New System.Threading.Thread(AddressOf startaero)
                startaeronow.IsBackground = True
                startaeronow.Start()

            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Runs until the helper launch is settled. While launchok is False, each of the first four
    ''' ticks shows the starting text and tries another launch; the fifth tick stops the timer and
    ''' reports failure. A tick that finds launchok True stops the timer and reports success at
    ''' once.
    ''' </summary>
    Private Sub kontrol_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kontrol.Tick
        If launchok = False Then
            ' ovrstartcount is not reset when controler hands control back here, so the four
            ' relaunches are shared across the whole run.
            If ovrstartcount < 4 Then
                ovr_status.Text = ovr_starting_label
                ovr_status.ForeColor = Color.Orange
                ovrstartcount = ovrstartcount + 1
                ovrstarter = New System.Threading.Thread(AddressOf startovrnow)
                ovrstarter.IsBackground = True
                ovrstarter.Start()
            Else
                kontrol.Enabled = False
                checkovr()

            End If
        Else
            kontrol.Enabled = False
            checkovr()
        End If
    End Sub
    ''' <summary>
    ''' Runs on a background thread. The helper's path is built from the program's folder; Shell
    ''' throws when the file cannot be started, which leaves launchok False. Shell does not wait for
    ''' the helper to finish.
    ''' </summary>
    Private Sub startovrnow()
        'ODLEHČENÍ GRAFICKÉ KARTY BALÍČKEM D3DOVERRIDER

        Try
            apppath = New System.IO.FileInfo(System.Windows.Forms.Application.ExecutablePath).DirectoryName
            runpath = apppath + "\D3DOverrider\D3DOverrider.exe"
            sAppName = "D3DOverrider"
            sAppPath = runpath
            Shell(sAppPath, vbMinimizedFocus)
            ' ovrrun tells controler that a helper should be running and can be waited on.
            ovrrun = True
            launchok = True
        Catch ex As Exception
            launchok = False
        End Try

    End Sub
    ''' <summary>
    ''' Reports the launch result. On success controler starts watching the helper. On failure the
    ''' window is brought back from the tray, so the critical message is not hidden behind it.
    ''' </summary>
    Private Sub checkovr()
        If launchok Then
            ovr_status.Text = ovr_ok_label
            ovr_status.ForeColor = Color.Lime
            controler.Enabled = True

        Else
            Me.ShowInTaskbar = True
            Me.Visible = True
            Me.WindowState = FormWindowState.Normal
            Me.Activate()
            ovr_status.Text = ovr_critical_error_label
            ovr_status.ForeColor = Color.Red
            MsgBox(ovrmsg_label, MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, ovrmsg_title_label)
        End If
    End Sub
    ''' <summary>
    ''' Supervises the helper. Once ovrrun has dropped, launchok is cleared and kontrol is enabled
    ''' again, which relaunches the helper. While it runs, a waiter thread is started only if none
    ''' is waiting yet.
    ''' </summary>
    Private Sub controler_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles controler.Tick
        If ovrrun = False Then
            launchok = False
            controler.Enabled = False
            kontrol.Enabled = True
        Else
            If helperbezi = False Then
                Dim controlhelp As New System.Threading.Thread(AddressOf controlhelper)
                controlhelp.IsBackground = True
                controlhelp.Start()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Waits for each running helper process to exit, one after another. ovrrun drops to False at
    ''' the first exit, or at once when none runs. Any exception is treated as the helper having
    ''' stopped.
    ''' </summary>
    Private Sub controlhelper()
        Dim d3d0counter As Integer = 0
        helperbezi = True
        Try
            Dim prs As Process()
            prs = Process.GetProcessesByName("D3DOverrider")
            Dim p As Process
            For Each p In prs

                ' Blocks this background thread until that helper process exits.
                p.WaitForExit()
                ovrrun = False
                helperbezi = False
                d3d0counter = d3d0counter + 1

            Next

            ' At least one helper was found and has exited, so the flags set in the loop stand.
            If d3d0counter > 0 Then
                Exit Sub
            End If
            ' No helper runs any more, so it is taken as stopped too.
            ovrrun = False
            helperbezi = False
        Catch ex As Exception

            ovrrun = False
            helperbezi = False
        End Try
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub updater_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updater.Tick
        If novaverze IsNot Nothing AndAlso novaverze <> My.Application.Info.Version.ToString Then

            Me.instantupdate.Visible = True
            Me.instantupdate.Text = indstantupdt_label + " " + novaverze
            ' ShowDialog blocks this handler, but the timer keeps ticking during the modal loop;
            ' checking Visible keeps a second tick from opening the dialog again. update_ne
            ' suppresses the dialog while the button still shows.
            If updateready.Visible = False And update_ne = False Then
                Me.ShowInTaskbar = True
                Me.Visible = True
                Me.WindowState = FormWindowState.Normal
                Me.Activate()
                updateready.ShowDialog()
            End If

        Else
            ' No data yet, or the same version, hides the update button.
            Me.instantupdate.Visible = False
        End If



    End Sub
    ''' <summary>
    ''' Runs on worker threads, one at a time. It fills novaverze and novinky, which updater_Tick
    ''' reads.
    ''' </summary>
    Public Sub update_dwn()
        ' The lock keeps two downloads from deleting, writing and reading the same file at once.
        SyncLock stahovanizamek
            stahovaniupdatujizbezi = True
            Try
                apppath = New System.IO.FileInfo(System.Windows.Forms.Application.ExecutablePath).DirectoryName
                ' The old file is deleted first. If the download then fails, no earlier copy is
                ' left to be read as fresh data.
                My.Computer.FileSystem.DeleteFile(apppath + "\d3dboostercheck.ini")
            Catch ex As Exception

            End Try
            Try
                apppath = New System.IO.FileInfo(System.Windows.Forms.Application.ExecutablePath).DirectoryName
                My.Computer.Network.DownloadFile("http://selrevan.cz/update_info/d3dboostercheck.ini", apppath & "\d3dboostercheck.ini")
            Catch ex As Exception

            End Try
            Try

                Dim update As IniFile = New IniFile(apppath & "\d3dboostercheck.ini")
                ' When the version key is missing, the running version is the fallback, so
                ' updater_Tick sees no update.
                novaverze = update.GetString("Setting", "version", My.Application.Info.Version.ToString)
                If lang = "Czech" Then
                    novinky = update.GetString("Setting", "news", "CHYBA")
                ElseIf lang = "English" Then
                    novinky = update.GetString("Setting", "news_English", "N/A")
                End If
            Catch ex As Exception

            End Try
            ' The flag is cleared before the lock is released, so updater_downloader_Tick may
            ' queue the next download.
            stahovaniupdatujizbezi = False
        End SyncLock
    End Sub

    ''' <summary>
    ''' Starts a fresh download on each tick unless the user has declined updates or a download is
    ''' still running. updth is replaced each time, so turning checks off aborts the newest thread.
    ''' </summary>
    Private Sub updater_downloader_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles updater_downloader.Tick
        If update_ne = False Then
            If stahovaniupdatujizbezi = False Then
                updth = New System.Threading.Thread(AddressOf update_dwn)
                updth.IsBackground = True
                updth.Start()
            End If

        End If
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub bug_pict_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub PictureBox1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Process.Start("http://selrevan.cz")
    End Sub

    ''' <summary>
    ''' Opens the download page, then cleans up and ends through kompletkonec.
    ''' </summary>
    Friend Sub instantupdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles instantupdate.Click
        Try
            Process.Start("http://selrevan.cz/page.php?25")
        Catch ex As Exception
        End Try


        If killaero.Checked = True Then
            startaeronow = New System.Threading.Thread(AddressOf startaero)
            startaeronow.IsBackground = True
            startaeronow.Start()
        End If


        ' As in closeall_Click, kompletkonec cleans up and ends the program on this thread.
        NotifyIcon1.Visible = False
        kompletkonec()

    End Sub

    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' The logo shows its active image while the window has focus; Form1_Deactivate swaps it
        ' back.
        logo.BackgroundImage = My.Resources.logo_act

    End Sub

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If minstart Then Me.Visible = False
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim dxmsgbox As MsgBoxResult = MsgBox(dxupdtmsg_label, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, dxupdtmsg_title_label)
        If dxmsgbox = MsgBoxResult.Yes Then
            Try
                apppath = New System.IO.FileInfo(System.Windows.Forms.Application.ExecutablePath).DirectoryName
                runpath = apppath + "\dxwebsetup.exe"
                sAppPath = runpath
                Shell(sAppPath, vbMinimizedFocus)
            Catch ex As Exception

            End Try
            If killaero.Checked = True Then
                startaeronow = New System.Threading.Thread(AddressOf startaero)
                startaeronow.IsBackground = True
                startaeronow.Start()
            End If
            ' As in closeall_Click, kompletkonec cleans up and ends the program on this thread.
            NotifyIcon1.Visible = False
            Me.ShowInTaskbar = True
            Me.WindowState = FormWindowState.Normal
            Me.Activate()
            kompletkonec()
        End If

    End Sub

    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim test_f As Object = Nothing
        Dim wmi As Object
        Dim serial As String
        Dim boardserial As String = Nothing
        wmi = GetObject("WinMgmts:")
        test_f = wmi.InstancesOf("Win32_BaseBoard")
        For Each bios_f In test_f
            boardserial = boardserial + bios_f.SerialNumber
        Next
        serial = "HDPKR" + boardserial + "MPVAD"
        Try
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
                   "Serial", serial)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Button1_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Shell("defrag C:", vbMinimizedFocus)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub PictureBox2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Process.Start("http://selrevan.cz/page.php?35")

    End Sub

    Private Sub all_status_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The about dialog is shown modally.
    ''' </summary>
    Private Sub Label1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles about_label.Click
        AboutBox1.ShowDialog()

    End Sub

    ''' <summary>
    ''' Opens the bug tracker page in the default browser.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles reportbug_label.Click

        Process.Start("http://bt.selrevan.cz/my_view_page.php")

    End Sub

    Private Sub killaero_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If killaero.Checked = True Then
            Try
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
                                         "KillAero", 1)
                aerokiller = True
                stopaeronow = New System.Threading.Thread(AddressOf stopaero)
                stopaeronow.IsBackground = True
                stopaeronow.Start()

            Catch ex As Exception

            End Try
        Else
            Try
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
                                         "KillAero", 0)
                aerokiller = False
                startaeronow = New System.Threading.Thread(AddressOf startaero)
                startaeronow.IsBackground = True
                startaeronow.Start()

            Catch ex As Exception

            End Try
        End If
    End Sub


    Private Sub checkupdate_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If checkupdate.Checked = True Then
            Try
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
                            "CheckUpdates", 1)
            Catch ex As Exception

            End Try
            updth = New System.Threading.Thread(AddressOf update_dwn)
            updth.IsBackground = True
            updth.Start()
            updater_downloader.Enabled = True
            updater.Interval = 2000
            updater.Enabled = True
            update_ne = False
        Else

            Dim checkupdates_end As MsgBoxResult = MsgBox(endupdates_label, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, endupdates_title_label)
            If checkupdates_end = MsgBoxResult.Yes Then
                Try
                    My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
                                "CheckUpdates", 0)
                Catch ex As Exception

                End Try
                instantupdate.Visible = False
                Try
                    updth.Abort()
                Catch ex As Exception

                End Try

                updater_downloader.Enabled = False
                updater.Enabled = False
            Else
                checkupdate.Checked = True

            End If
        End If
    End Sub

    Private Sub minimizeonstart_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If minimizeonstart.Checked = True Then
            Try
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
                        "MinimizeOnStart", 1)
            Catch ex As Exception

            End Try
        Else
            Try
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
                            "MinimizeOnStart", 0)
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens the program's web page in the default browser.
    ''' </summary>
    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles weblick_label.Click
        Process.Start("http://selrevan.cz")
    End Sub

    Private Sub killaero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles killaero.Click

    End Sub

    ''' <summary>
    ''' Stores the box state as MinimizeOnStart, which OptimizeTask reads on the next start; a
    ''' failed write is ignored.
    ''' </summary>
    Private Sub minimizeonstart_CheckedChanged_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles minimizeonstart.CheckedChanged
        If minimizeonstart.Checked = True Then
            Try
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
                        "MinimizeOnStart", 1)
            Catch ex As Exception

            End Try
        Else
            Try
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
                            "MinimizeOnStart", 0)
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' When checked, it saves CheckUpdates as 1, starts a download, runs updater every 2000 ms and
    ''' clears update_ne. When unchecked, it asks first. Yes saves 0, hides the update button,
    ''' aborts the latest download thread and stops both timers. No checks the box again, which
    ''' reenters this handler's checked branch and restarts downloads and timers.
    ''' </summary>
    Private Sub checkupdate_CheckedChanged_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkupdate.CheckedChanged
        If checkupdate.Checked = True Then
            Try
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
                            "CheckUpdates", 1)
            Catch ex As Exception

            End Try
            updth = New System.Threading.Thread(AddressOf update_dwn)
            updth.IsBackground = True
            updth.Start()
            updater_downloader.Enabled = True
            updater.Interval = 2000
            updater.Enabled = True
            update_ne = False
        Else

            Dim checkupdates_end As MsgBoxResult = MsgBox(endupdates_label, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, endupdates_title_label)
            If checkupdates_end = MsgBoxResult.Yes Then
                Try
                    My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
                                "CheckUpdates", 0)
                Catch ex As Exception

                End Try
                instantupdate.Visible = False
                Try
                    ' Abort can throw, for example when the thread has already ended or the
                    ' runtime does not support it; the Catch ignores that.
                    updth.Abort()
                Catch ex As Exception

                End Try

                updater_downloader.Enabled = False
                updater.Enabled = False
            Else
                checkupdate.Checked = True

            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves KillAero and stops or starts the uxsms service on a background thread. aerokiller and
    ''' the service change only when the registry write succeeds, because both follow it inside the
    ''' same Try.
    ''' </summary>
    Private Sub killaero_CheckedChanged_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles killaero.CheckedChanged
        If killaero.Checked = True Then
            Try
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
                                         "KillAero", 1)
                aerokiller = True
                stopaeronow = New System.Threading.Thread(AddressOf stopaero)
                stopaeronow.IsBackground = True
                stopaeronow.Start()

            Catch ex As Exception

            End Try
        Else
            Try
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
                                         "KillAero", 0)
                aerokiller = False
                startaeronow = New System.Threading.Thread(AddressOf startaero)
                startaeronow.IsBackground = True
                startaeronow.Start()

            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' The window has three panels: optimization, settings and more. Each of these three click
    ''' handlers shows one panel, hides the other two and makes only the matching menu label bold.
    ''' The images and clicker controls next to each label share its handler.
    ''' </summary>
    Private Sub opt_label_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt_label.Click, PictureBox5.Click, opt_clicker.Click
        opt_panel.Visible = True
        set_panel.Visible = False
        more_panel.Visible = False
        ' A new Font is built from the current one with only the style changed, so size and family
        ' stay.
        opt_label.Font = New System.Drawing.Font(opt_label.Font, Drawing.FontStyle.Bold)
        set_label.Font = New System.Drawing.Font(set_label.Font, Drawing.FontStyle.Regular)
        more_label.Font = New System.Drawing.Font(more_label.Font, Drawing.FontStyle.Regular)
    End Sub


    Private Sub set_label_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles set_label.Click, PictureBox2.Click, set_clicker.Click
        opt_panel.Visible = False
        set_panel.Visible = True
        more_panel.Visible = False
        opt_label.Font = New System.Drawing.Font(opt_label.Font, Drawing.FontStyle.Regular)
        set_label.Font = New System.Drawing.Font(set_label.Font, Drawing.FontStyle.Bold)
        more_label.Font = New System.Drawing.Font(more_label.Font, Drawing.FontStyle.Regular)
    End Sub

    Private Sub more_label_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles more_label.Click, more_pcit.Click, more_clicker.Click
        opt_panel.Visible = False
        set_panel.Visible = False
        more_panel.Visible = True
        opt_label.Font = New System.Drawing.Font(opt_label.Font, Drawing.FontStyle.Regular)
        set_label.Font = New System.Drawing.Font(set_label.Font, Drawing.FontStyle.Regular)
        more_label.Font = New System.Drawing.Font(more_label.Font, Drawing.FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Handles the DirectX button and the third tip. After the user confirms, it runs the bundled
    ''' DirectX setup from the program's folder and then exits through kompletkonec. A failed start
    ''' is ignored, and the program exits either way.
    ''' </summary>
    Private Sub upd_dx(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dx_updater.Click, tip_3.Click
        Dim dxmsgbox As MsgBoxResult = MsgBox(dxupdtmsg_label, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, dxupdtmsg_title_label)
        If dxmsgbox = MsgBoxResult.Yes Then
            Try
                apppath = New System.IO.FileInfo(System.Windows.Forms.Application.ExecutablePath).DirectoryName
                runpath = apppath + "\dxwebsetup.exe"
                sAppPath = runpath
                Shell(sAppPath, vbMinimizedFocus)
            Catch ex As Exception

            End Try
            If killaero.Checked = True Then
                startaeronow = New System.Threading.Thread(AddressOf startaero)
                startaeronow.IsBackground = True
                startaeronow.Start()
            End If
            ' As in closeall_Click, kompletkonec cleans up and ends the program on this thread.
            NotifyIcon1.Visible = False
            ' The window is restored to normal before kompletkonec ends the program.
            Me.ShowInTaskbar = True
            Me.WindowState = FormWindowState.Normal
            Me.Activate()
            kompletkonec()
        End If
    End Sub


    ''' <summary>
    ''' Opens the program's web page in the default browser.
    ''' </summary>
    Private Sub Button1_Click_4(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gotoweb_button.Click
        Process.Start("http://selrevan.cz")
    End Sub

    Private Sub traymenu_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles traymenu.Opening

    End Sub

    Private Sub Form1_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        logo.BackgroundImage = My.Resources.logo_in
    End Sub

    Private Sub minimal_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles minimal.MouseLeave
        ' The minimize control shows its hover image only while the pointer is over it.
        minimal.BackgroundImage = My.Resources.min_in
    End Sub

    Private Sub minimal_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles minimal.MouseEnter
        minimal.BackgroundImage = My.Resources.min_act
    End Sub

    Private Sub Form1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.DoubleClick

    End Sub

    ''' <summary>
    ''' Any change away from Normal, whether minimize or maximize, is undone at once, so the
    ''' borderless window keeps its designed size. Hiding to the tray therefore relies on Visible
    ''' and ShowInTaskbar instead of the window state.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If Me.WindowState <> FormWindowState.Normal Then
            Me.WindowState = FormWindowState.Normal
        End If
    End Sub

    ''' <summary>
    ''' The logo covers part of the borderless window, so a press on it starts the same title-bar
    ''' drag as Form1_MouseDown.
    ''' </summary>
    Private Sub logo_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles logo.MouseDown
        Me.logo.Capture = False
        Me.DefWndProc(Message.Create(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, IntPtr.Zero))
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lng_select_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lng_select.SelectedValueChanged

        ' The chosen item is stored as the Language value and in lang, then lngchange reloads
        ' every text. Any other item falls back to Czech.
        If Me.lng_select.SelectedItem Is "Čeština" Then
            Try
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
                       "Language", "Czech")
            Catch ex As Exception
            End Try
            lang = "Czech"
            lngchange()

        ElseIf Me.lng_select.SelectedItem Is "English" Then
            Try
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
                       "Language", "English")
            Catch ex As Exception

            End Try
            lang = "English"
            lngchange()

        Else
            lng_select.SelectedItem = "Čeština"
            Try
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\D3Dbooster", _
                       "Language", "Czech")
            Catch ex As Exception

            End Try
            lang = "Czech"
            lngchange()
        End If
        ' While either status still reads N/A, both are left as they are. Otherwise they are
        ' rewritten from allregok and launchok, because lngchange reloads only the stored strings,
        ' not the texts already in the status labels.
        If ovr_status.Text = "N/A" Or reg_status.Text = "N/A" Then
        Else
            If allregok Then
                Me.reg_status.Text = regstatusok_label
                Me.reg_status.ForeColor = Color.Lime
            Else
                Me.reg_status.Text = regstatuserror_label
                Me.reg_status.ForeColor = Color.Red
            End If
            If launchok Then
                ovr_status.Text = ovr_ok_label
                ovr_status.ForeColor = Color.Lime
            Else
                ovr_status.Text = ovr_critical_error_label
                ovr_status.ForeColor = Color.Red
            End If
        End If
    End Sub
End Class
