' Windows Forms front end that attaches over COM to a running Bricscad and rewrites the text of
' selected dimensions: values under one metre are shown in centimetres and larger ones in metres,
' with optional raised trailing digits, a rounding aid and a text colour change. On load the form
' labels its controls from localized resources, restores saved choices from My.Settings and runs a
' sevLock_ licensing and evaluation gate that can end the application. Apply and Restore both call
' CAD_Connect, clear and rebuild one DIMENSION-filtered selection set, and skip entities on locked
' layers. Apply stores each entity's previous text colour in XData so Restore can write it back
' and clear the text override. Settings are written back on close or from the Exit menu item.
Imports Microsoft.VisualBasic.FileIO
Imports System.IO

Imports System.Globalization
Imports System.Threading
Imports System.Reflection
Imports iXDim.My.Resources

Public Class Form1
#Region "Deklarationen"
    Public Const ProgName As String = "iXDim"

    ''' <summary>
    ''' Major and minor product version of the running assembly, e.g. "2.1"; shown in the window
    ''' title.
    ''' </summary>
    Private VersionShort As String = _
    FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly.Location).ProductMajorPart & _
    "." & _
    FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly.Location).ProductMinorPart

    ''' <summary>
    ''' VersionShort plus the build part, e.g. "2.1.5"; used in the support mail, the Info box and
    ''' isCurrentVersion, which expects at least three dot-separated parts.
    ''' </summary>
    Private Version As String = _
    VersionShort & _
    "." & _
    FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly.Location).ProductBuildPart
    ''' <summary>
    ''' Filled by isCurrentVersion with the first line of the downloaded version file and shown in
    ''' the update dialog.
    ''' </summary>
    Private sVersion As String
    ''' <summary>
    ''' Set in Form1_Load either to an evaluation days-left text or to the registered user name, and
    ''' sent with support mails and shown in the Info box; stays Nothing if neither branch runs.
    ''' </summary>
    Private USERNAME As String
    ''' <summary>
    ''' Set by CAD_Connect on every Apply, Restore or status-label click, so it always points at the
    ''' currently running instance, not one cached from start-up.
    ''' </summary>
    Public AcadApp As BricscadApp.AcadApplication
    ''' <summary>
    ''' The active drawing at the last CAD_Connect; selection sets, layers and SendCommand all go
    ''' through it.
    ''' </summary>
    Public ThisDrawing As BricscadApp.AcadDocument

#End Region
#Region "Fehlerbehandlung"
    ''' <summary>
    ''' Registered for Application.ThreadException in Form1_Load, so unhandled exceptions on the UI
    ''' thread land here instead of the default dialog; after the message it opens the default mail
    ''' client with a prefilled support mail.
    ''' </summary>
    Private Sub GeneralErrorHandler(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        Dim sFehler As String
        sFehler = strUNEXPECTEDERROR & ": " & vbCrLf & e.Exception.Message
        MsgBox(sFehler & vbCrLf & vbCrLf & strCONTACTSUPPORT & "!", MsgBoxStyle.Critical, Me.Text)
        ' %0D%0A is a URL-encoded line break for the mailto body; the error text, OS version and
        ' USERNAME are appended so the support request carries them.
        System.Diagnostics.Process.Start("mailto:info@zalmerex.de?subject=" & strSUPPORTREQUEST & " " & ProgName & " " & Version & "&body=" & _
                                         sFehler & "%0D%0A" & System.Environment.OSVersion.ToString & ", Bricscad%0D%0A" & strREGISTEREDTO & ": " & USERNAME)
    End Sub

#End Region
#Region "Formload"
    ''' <summary>
    ''' The form stays hidden while it is labelled, settings are loaded and the licence checks run;
    ''' it becomes visible at the end. LoadSettings must run before anything reads the radio buttons
    ''' or ComboBox1.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'zentraler Error-Handler
        AddHandler Application.ThreadException, AddressOf GeneralErrorHandler


        ' Resets a window position with a negative coordinate so the form is not opened partly off
        ' screen.
        If Me.Location.X < 0 Or Me.Location.Y < 0 Then Me.Location = New Point(0, 0)

        ' Hidden so the evaluation and registration message boxes appear before the main window.
        Me.Visible = False
        ProgressBar1.Visible = False

        'labeling
        Me.Text = ProgName & " " & VersionShort
        ' The status label doubles as a button: clicking it shows the connected CAD version and
        ' drawing (ToolStripStatusLabel1_Click).
        ToolStripStatusLabel1.Text = CAD_Programm

        'labeling: MenuStrip1
        menu_1_Programm.Text = "&" & strPROGRAM
        ToolStripMenuItem_1_Fenster.Text = "&" & strMINIMIZEWINDOW
        ToolStripMenuItem_1_Ende.Text = "&" & strEXIT

        menu_2_Hilfe.Text = "&" & strQUESTIONMARK
        ToolStripMenuItem_2_Hilfe.Text = "&" & strHELP
        ToolStripMenuItem_2_Homepage.Text = "&" & strHOMEPAGE
        ToolStripMenuItem_2_Support.Text = "&" & strSUPPORT
        ToolStripMenuItem_2_Update.Text = "&" & strUPDATE & " ..."
        ToolStripMenuItem_2_Info.Text = "&" & strINFO
        'labeling: Form
        GroupBox1.Text = strUNITOFEXISTINGDIM & ":"
        GroupBox2.Text = strRAISEMM & ":"
        GroupBox3.Text = strPRECISION & ":"
        GroupBox4.Text = strCHANGETEXTCOLOR & ":"
        GroupBox5.Text = strOBJECTSELECTION & ":"

        RadioButton1.Text = strMM
        RadioButton2.Text = strCM
        RadioButton3.Text = strM
        ' These three texts are not just labels: Button1_Click pastes the checked one into the \H
        ' height factor of the raised digits, so they must stay plain numbers with a dot.
        RadioButton4.Text = "0.50"
        RadioButton5.Text = "0.75"
        RadioButton6.Text = "1.00"
        RadioButton7.Text = "1.0" & strMM
        RadioButton8.Text = "0.1" & strMM
        RadioButton9.Text = strALL
        RadioButton10.Text = strSELECTION
        CheckBox1.Text = strON & "/" & strOFF
        CheckBox2.Text = strON & "/" & strOFF
        CheckBox3.Text = strONLYROTATEDANDALIGNED
        ' Describes the RundenAuf_050/RundenAuf_025 steps: 0.5 cm is 5 mm and 0.25 cm is 2.5 mm.
        CheckBox4.Text = strROUNDTO & " 5" & strMM & "/2.5" & strMM
        Label1.Text = strFACTOR & ":"
        Button1.Text = strAPPLY
        Button2.Text = strRESTORE

        LoadSettings()

        'Codes
        Try
            'licensing 
            Dim LicHandle As String
            Dim VerifyCode As String

            'user data
            Dim sUserName As String
            Dim UserCompany As String
            Dim UserCDKey As String

            Dim lDatung As Date
            Dim lHeute As Integer
            Dim lGueltigkeit As Integer
            Dim lUebrig As Integer
            Dim expZeit As Integer

            ' Fixed user and company data passed to sevLock_Init together with the key from
            ' GetLicKey.
            sUserName = "Welnoza Telrotix"
            UserCompany = "Softwareentwicklung"
            UserCDKey = GetLicKey()

            sevLock_Init(sUserName, UserCompany, UserCDKey)

            ' The DLL verification string must equal GetVerifyKey; a mismatch requests application
            ' exit.
            VerifyCode = sevLock_VerifyDLL()
            If VerifyCode <> GetVerifyKey() Then
                Application.Exit()
            Else
                LicHandle = "evdeRen_BauBem_mellaren_2006"

                ' A failed StartUp with error code 7 is handled as a system clock set back, per
                ' the message shown, and the evaluation is marked as expired.
                If Not sevLock_StartUp(LicHandle) Then
                    If sevLock_LastErrorCode() = 7 Then
                        sevLock_SetExpired(1)
                        MsgBox(strSYSTEMCLOCKBACK & "!", MsgBoxStyle.Exclamation, Me.Text)
                    End If
                End If
            End If

            lDatung = CDate(sevLock_InstallDate())
            ' Whole days since installation; e.g. installed 10 days ago gives lHeute = 10 and,
            ' with the 30-day period, lUebrig = 20.
            lHeute = DateDiff(DateInterval.Day, lDatung, Now)

            'Evaluation
            lGueltigkeit = 30

            ' Only unregistered copies go through the evaluation checks; a registered copy skips
            ' straight to reading the user name.
            If sevLock_IsRegistered() = 0 Then
                lUebrig = lGueltigkeit - lHeute
                ' Evaluation is still running when it is not marked expired and fewer than 30 days
                ' have passed; the user may open the registration dialog but may also just
                ' continue.
                If sevLock_HasExpired() = 0 And lHeute < lGueltigkeit Then
                    USERNAME = strEVALUATION & " - " & strDAYSLEFT & ": " & lUebrig
                    If MsgBox(strEVALUATION & vbCrLf & vbCrLf & strDAYSLEFT & ": " & lUebrig & vbCrLf & vbCrLf & strUNLOCKPROGRAM & "?", MsgBoxStyle.Information Or MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                        Dim clDialog As New FormRegistrieren
                        clDialog.ShowDialog()
                        clDialog = Nothing
                    End If
                End If

                ' From day 30 on (lHeute >= 30) the expired flag is set persistently, so the next
                ' check and later starts go through the expired branch even if the clock is
                ' changed.
                If sevLock_HasExpired() = 0 And lHeute >= lGueltigkeit Then sevLock_SetExpired(1)

                ' Expired: declining registration, or a registration dialog that leaves the copy
                ' unregistered, requests exit.
                If sevLock_HasExpired() <> 0 Then
                    If MsgBox(strEXPIRED & "!" & vbCrLf & vbCrLf & strUNLOCKPROGRAM & "?", MsgBoxStyle.Information Or MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                        Dim clDialog As New FormRegistrieren
                        clDialog.ShowDialog()
                        clDialog = Nothing

                        If sevLock_IsRegistered() = 0 Then
                            Application.Exit()
                        End If
                    Else
                        Application.Exit()
                    End If
                End If
            End If

            'registered
            If sevLock_IsRegistered() Then
                ' IsRegistered returns a number; If treats any non-zero value as True.
                USERNAME = sevLock_GetUserData(eUserData.UserName)
            End If


        Catch
            ' Any exception in the licensing block is treated as a failed start and requests exit.
            MsgBox(strERRORPROGRAMSTART & "!", MsgBoxStyle.Critical, Me.Text)
            Application.Exit()
        End Try

        ' Whatever Objektwahl was loaded, on-screen selection is forced and both choices are
        ' disabled, so Apply and Restore take the SelectOnScreen branch and SaveSettings stores
        ' Objektwahl = 2.
        RadioButton10.Checked = True
        RadioButton10.Enabled = False
        RadioButton9.Enabled = False

        Me.Visible = True

    End Sub


    ''' <summary>
    ''' Returns the fixed key string that Form1_Load passes to sevLock_Init.
    ''' </summary>
    Public Function GetLicKey() As String
        Return "YOUR-LICENSE-KEY"
    End Function
    ''' <summary>
    ''' Returns the fixed string that the sevLock_VerifyDLL result must equal, else the application
    ''' is asked to exit.
    ''' </summary>
    Public Function GetVerifyKey() As String
        Return "YOUR-VERIFY-KEY"
    End Function
    ''' <summary>
    ''' The factor choice and its label only matter for the raised-digit output that CheckBox1
    ''' switches on, so they are enabled only while it is checked.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            Label1.Enabled = True
            RadioButton4.Enabled = True
            RadioButton5.Enabled = True
            RadioButton6.Enabled = True
        Else
            Label1.Enabled = False
            RadioButton4.Enabled = False
            RadioButton5.Enabled = False
            RadioButton6.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The colour list is only read by Button1_Click when CheckBox2 is checked.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked Then
            ComboBox1.Enabled = True
        Else
            ComboBox1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Marks the rounding aid in red bold while it is active; a new Font is built each time because
    ''' Font styles cannot be changed in place.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        With CheckBox4
            If .Checked Then
                .ForeColor = Color.Red
                .Font = New Font(.Font.Name, .Font.Size, FontStyle.Bold)
            Else
                .ForeColor = Color.Black
                .Font = New Font(.Font.Name, .Font.Size, FontStyle.Regular)
            End If
        End With
    End Sub

#End Region
#Region "Settings"
    ''' <summary>
    ''' Each stored setting is a 1-based number mapped to a radio button; any other value falls back
    ''' to metres, factor 0.75, 1 mm precision and all objects.
    ''' </summary>
    Private Sub LoadSettings()
        'Bem Einheit
        Select Case My.Settings.BemEinheit
            Case 1 : RadioButton1.Checked = True
            Case 2 : RadioButton2.Checked = True
            Case 3 : RadioButton3.Checked = True
            Case Else : RadioButton3.Checked = True
        End Select
        'Faktor
        Select Case My.Settings.Faktor
            Case 1 : RadioButton4.Checked = True
            Case 2 : RadioButton5.Checked = True
            Case 3 : RadioButton6.Checked = True
            Case Else : RadioButton5.Checked = True
        End Select
        'Genauigkeit
        Select Case My.Settings.Genauigkeit
            Case 1 : RadioButton7.Checked = True
            Case 2 : RadioButton8.Checked = True
            Case Else : RadioButton7.Checked = True
        End Select
        'Objektwahl
        Select Case My.Settings.Objektwahl
            Case 1 : RadioButton9.Checked = True
            Case 2 : RadioButton10.Checked = True
            Case Else : RadioButton9.Checked = True
        End Select

        'ComboBox1 - Liste
        ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList
        ' Index 0 is ByLayer and index 1 ByBlock; from index 2 on, index k stands for colour
        ' number k - 1, which Button1_Click relies on when it sets TextColor.
        ComboBox1.Items.Add(strBYLAYER)
        ComboBox1.Items.Add(strBYBLOCK)
        ComboBox1.Items.Add(strCOLOR & " 1 (" & strRED & ")")
        ComboBox1.Items.Add(strCOLOR & " 2 (" & strYELLOW & ")")
        ComboBox1.Items.Add(strCOLOR & " 3 (" & strGREEN & ")")
        ComboBox1.Items.Add(strCOLOR & " 4 (" & strCYAN & ")")
        ComboBox1.Items.Add(strCOLOR & " 5 (" & strBLUE & ")")
        ComboBox1.Items.Add(strCOLOR & " 6 (" & strMAGENTA & ")")
        ComboBox1.Items.Add(strCOLOR & " 7 (" & strWHITE & ")")
        ' Adds colours 8 to 255, so the list has 257 entries and the last index, 256, is colour
        ' 255.
        For i = 8 To 255
            ComboBox1.Items.Add(strCOLOR & " " & i)
        Next
        ' The saved index is applied after the list is filled; a value outside -1 to 256 makes the
        ' SelectedIndex setter throw.
        ComboBox1.SelectedIndex = My.Settings.TextfarbeIndex

    End Sub
    ''' <summary>
    ''' Closing the form writes the control state back into My.Settings.
    ''' </summary>
    Private Sub Form1_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SaveSettings()
    End Sub
    ''' <summary>
    ''' Inverse of LoadSettings; a group with no checked button leaves its stored value unchanged.
    ''' </summary>
    Private Sub SaveSettings()
        'Bem Einheit
        If RadioButton1.Checked Then My.Settings.BemEinheit = 1
        If RadioButton2.Checked Then My.Settings.BemEinheit = 2
        If RadioButton3.Checked Then My.Settings.BemEinheit = 3
        'Faktor
        If RadioButton4.Checked Then My.Settings.Faktor = 1
        If RadioButton5.Checked Then My.Settings.Faktor = 2
        If RadioButton6.Checked Then My.Settings.Faktor = 3
        'Genauigkeit
        If RadioButton7.Checked Then My.Settings.Genauigkeit = 1
        If RadioButton8.Checked Then My.Settings.Genauigkeit = 2
        'Objektwahl
        If RadioButton9.Checked Then My.Settings.Objektwahl = 1
        If RadioButton10.Checked Then My.Settings.Objektwahl = 2
        'Textfarbe
        My.Settings.TextfarbeIndex = ComboBox1.SelectedIndex
    End Sub

#End Region
#Region "Menu"

    Private Sub MenuItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_1_Fenster.Click, _
                                                                                                    ToolStripMenuItem_1_Ende.Click, _
                                                                                                    ToolStripMenuItem_2_Hilfe.Click, _
                                                                                                    ToolStripMenuItem_2_Homepage.Click, _
                                                                                                    ToolStripMenuItem_2_Support.Click, _
                                                                                                    ToolStripMenuItem_2_Update.Click, _
                                                                                                    ToolStripMenuItem_2_Info.Click
        ' One handler serves all menu items and decides by comparing the sender with each item by
        ' reference.
        Dim objMenuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        'Programm
        If objMenuItem Is ToolStripMenuItem_1_Fenster Then
            Me.WindowState = FormWindowState.Minimized
        End If
        If objMenuItem Is ToolStripMenuItem_1_Ende Then
            ' Mono's Application.Exit closes the forms without FormClosed, so the settings are taken
            ' from the controls first.
            SaveSettings()
            Application.Exit()
        End If

        'Hilfe
        If objMenuItem Is ToolStripMenuItem_2_Hilfe Then
            Dim sHelpFile As String
            Dim sPath As String
            ' German UI cultures get the German help file, all others the English one.
            If CultureInfo.CurrentUICulture.Name.StartsWith("de-") Then
                sHelpFile = "iXDim.de.chm"
            Else
                sHelpFile = "iXDim.en.chm"
            End If
            sPath = My.Application.Info.DirectoryPath
            ' Cuts the last folder off the application directory, so the help file is looked for
            ' one level above it; e.g. "C:\Prog\iXDim\bin" becomes "C:\Prog\iXDim".
            sPath = sPath.Remove(sPath.LastIndexOf("\"), sPath.Length - sPath.LastIndexOf("\"))
            sHelpFile = sPath & "\" & sHelpFile
            Try
                System.Diagnostics.Process.Start(sHelpFile)
            Catch
                MsgBox(strFILENOTFOUND & ": '" & sHelpFile & "'!", MsgBoxStyle.Exclamation, Me.Text)
            End Try
        End If
        If objMenuItem Is ToolStripMenuItem_2_Homepage Then
            If CultureInfo.CurrentUICulture.Name.StartsWith("de-") Then
                ' Opens the program's homepage in the default browser, choosing the German or
                ' English site by UI culture.
                Process.Start("http://www." & LCase(ProgName) & ".zalmerex.de")
            Else
                Process.Start("http://www." & LCase(ProgName) & ".en.zalmerex.de")
            End If
        End If
        If objMenuItem Is ToolStripMenuItem_2_Support Then
            ' Same mail as in GeneralErrorHandler, but without error text.
            System.Diagnostics.Process.Start("mailto:info@zalmerex.de?subject=" & strSUPPORTREQUEST & " " & ProgName & " " & Version & "&body=" & _
                                             System.Environment.OSVersion.ToString & ", Bricscad%0D%0A" & strREGISTEREDTO & ": " & USERNAME)
        End If
        If objMenuItem Is ToolStripMenuItem_2_Update Then
            'Update-Check
            Dim iVersionCheck As Integer = isCurrentVersion()
            ' isCurrentVersion returns 1 for up to date, 2 for a failed check and 0 when the
            ' server lists a newer version.
            If iVersionCheck = 1 Then
                'aktuell
                MsgBox(strUPDATEOK & "!", MsgBoxStyle.Information, Me.Text)
            ElseIf iVersionCheck = 2 Then
                'Fehler
                MsgBox(strUPDATEFAILED & "!", MsgBoxStyle.Exclamation, Me.Text)
            Else
                'Update
                Select Case MsgBox(ProgName & " " & Version & vbCrLf & vbCrLf & strNEWVERSION & "!" & vbCrLf & vbCrLf & "Version: " & sVersion & vbCrLf & vbCrLf & strOPENHOMEPAGE & "?", MsgBoxStyle.Information Or MsgBoxStyle.OkCancel, Me.Text)
                    ' OK opens the language-specific homepage for the download; Cancel does
                    ' nothing.
                    Case MsgBoxResult.Ok
                        If System.Globalization.CultureInfo.CurrentUICulture.Name.StartsWith("de-") Then
                            Process.Start("http://www." & LCase(ProgName) & ".zalmerex.de")
                        Else
                            Process.Start("http://www." & LCase(ProgName) & ".en.zalmerex.de")
                        End If
                    Case MsgBoxResult.Cancel
                End Select
            End If
        End If
        If objMenuItem Is ToolStripMenuItem_2_Info Then
            MsgBox(ProgName & " " & Version & vbCrLf & strFOR & " " & CAD_Programm & CAD_Programm_Version & vbCrLf & vbCrLf & FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly.Location).LegalCopyright & " mellaren" & vbCrLf & "Softwareentwicklung Welnoza Telrotix" & vbCrLf & vbCrLf & strREGISTEREDTO & ":" & vbCrLf & USERNAME, MsgBoxStyle.Information, Me.Text)
        End If

    End Sub
    ''' <summary>
    ''' Connects first, so a click without a running CAD shows the CAD_Connect error and stops.
    ''' </summary>
    Private Sub ToolStripStatusLabel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel1.Click
        If CAD_Connect() = False Then Exit Sub

        ' The first four characters of the version string, e.g. "18.0", are the release number
        ' used for the lookup below.
        Dim strBRICSCADVersion As String = Mid$(AcadApp.version, 1, 4)
        Dim strVAppVersion As String = ""
        ' Known releases are shown with their V name, e.g. "17.2" as V11; any other release is
        ' shown only with its R number.
        Select Case strBRICSCADVersion
            Case "17.1" : strVAppVersion = "V10"
            Case "17.2" : strVAppVersion = "V11"
            Case "18.0" : strVAppVersion = "V12"
        End Select

        If strVAppVersion <> "" Then
            MsgBox(AcadApp.Name & " " & strVAppVersion & " (R" & strBRICSCADVersion & ")" & vbCrLf & vbCrLf & strCURRENTDRAWING & ":" & vbCrLf & ThisDrawing.Path & "\" & ThisDrawing.Name, _
                   MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(AcadApp.Name & " R" & strBRICSCADVersion & vbCrLf & vbCrLf & strCURRENTDRAWING & ":" & vbCrLf & ThisDrawing.Path & "\" & ThisDrawing.Name, _
                   MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

#End Region
#Region "VersionCheck"
    ''' <summary>
    ''' Downloads a one-line version file to the user's Documents folder, reads it and deletes it,
    ''' then compares it with Version. Returns 1 if the server version is not newer, 0 if it is, and
    ''' 2 if anything fails.
    ''' </summary>
    Public Function isCurrentVersion() As Integer
        Dim Update As Integer
        Try
            Dim updateStringFile As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal) & "\" & ProgName & ".update.ver"

            My.Computer.Network.DownloadFile("http://www.zalmerex.de/downloads/" & LCase(ProgName) & "/" & LCase(ProgName) & ".version", updateStringFile)

            Dim streamReader As StreamReader = New StreamReader(updateStringFile)
            sVersion = streamReader.ReadLine()
            streamReader.Close()
            IO.File.Delete(updateStringFile)

            'Update Version
            Dim updateVersion As Object

            ' Parts after the first are padded to two digits and the first three parts are joined
            ' into one integer; e.g. "1.2.15" becomes "1" "02" "15", i.e. 10215.
            updateVersion = Split(sVersion, ".")
            For i = 1 To UBound(updateVersion)
                If updateVersion(i).ToString.Length = 1 Then
                    updateVersion(i) = "0" & updateVersion(i)
                End If
            Next
            Dim iUpdateVersion As Integer
            ' The joined string is converted to Integer implicitly; a missing third part or a
            ' non-numeric part throws and is reported as 2 by the Catch.
            iUpdateVersion = updateVersion(0) & updateVersion(1) & updateVersion(2)

            'Current Version
            Dim currentVersion As Object
            currentVersion = Split(Version, ".")
            For x = 1 To UBound(currentVersion)
                If currentVersion(x).ToString.Length = 1 Then
                    currentVersion(x) = "0" & currentVersion(x)
                End If
            Next
            Dim iCurrentVersion As Integer
            iCurrentVersion = currentVersion(0) & currentVersion(1) & currentVersion(2)

            ' Example: server 10215 against current "1.3.0", i.e. 10300, gives 1 (up to date).
            If iUpdateVersion <= iCurrentVersion Then
                Update = 1 'aktuell
            Else
                Update = 0 'nicht aktuell
            End If

            'Fehler
            If Len(sVersion) > 10 Or Len(sVersion) = 0 Then Update = 2

        Catch
            ' A download, file or parse error is reported as a failed check.
            Update = 2
        End Try
        Return Update
    End Function
#End Region
#Region "WriteToCAD"
    ''' <summary>
    ''' Returns False after showing a message if no running instance or no active drawing can be
    ''' found, and callers stop at once on False.
    ''' </summary>
    Public Function CAD_Connect() As Boolean
        Try
            ' GetObject with an empty path attaches to an already running instance for the ProgID
            ' in CAD_GetObject; it does not start one.
            AcadApp = GetObject(, CAD_GetObject)
            AcadApp.Visible = True
        Catch
            MsgBox(CAD_Programm & " " & strNOTFOUND & "!" & vbCrLf & vbCrLf & strPLEASELAUNCH & " " & CAD_Programm & CAD_Programm_Version & vbCrLf & strANDTRYAGAIN & "!", MsgBoxStyle.Critical, Me.Text)
            Return False
        End Try

        Try
            ' A running instance without an open drawing fails here.
            ThisDrawing = AcadApp.ActiveDocument
        Catch
            MsgBox(strNODRAWINGFOUND & "!", MsgBoxStyle.Critical, Me.Text)
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Sends an empty command string and takes an exception as a sign that the CAD is busy with a
    ''' command; returns True otherwise.
    ''' </summary>
    Public Function COMMAND_Connect() As Boolean
        Try
            ThisDrawing.SendCommand("")
        Catch
            MsgBox(strACTIVECOMMAND & "!", MsgBoxStyle.Exclamation, Me.Text)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Deletes every selection set of the drawing, so the set named "FilterSelectionSet" can be
    ''' added again even if it is left over from an earlier run.
    ''' </summary>
    Private Sub CAD_ClearSelSets()
        Try
            ' Counts down so deleting an item does not shift the indexes still to be visited;
            ' errors are swallowed and stop the loop.
            For i As Integer = ThisDrawing.SelectionSets.Count - 1 To 0 Step -1
                ThisDrawing.SelectionSets.Item(i).Delete()
            Next
        Catch
        End Try

    End Sub

#End Region
#Region "Apply"

    ''' <summary>
    ''' Rewrites the text of each selected dimension. Locked-layer entities and, with CheckBox3,
    ''' non-rotated/aligned dimensions are only counted. The others get a new TextOverride and
    ''' optionally a new text colour, the old colour being kept in XData for Button2_Click.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If CAD_Connect() = False Then Exit Sub

        Dim oSelSet As BricscadApp.AcadSelectionSet
        Dim arrFilterType(0) As Short
        Dim arrFilterData(0) As Object
        ' DXF group code 0 is the entity type, so the selection only picks up DIMENSION entities.
        arrFilterType(0) = 0
        arrFilterData(0) = "DIMENSION"

        CAD_ClearSelSets()
        ' CAD_ClearSelSets has just removed any set with this name.
        oSelSet = ThisDrawing.SelectionSets.Add("FilterSelectionSet")

        If RadioButton9.Checked Then
            oSelSet.Select(BricscadDb.AcSelect.acSelectionSetAll, , , arrFilterType, arrFilterData)
        Else
            ' The form is minimized while the user picks in the CAD window and restored
            ' afterwards.
            Me.WindowState = FormWindowState.Minimized
            oSelSet.SelectOnScreen(arrFilterType, arrFilterData)
            Me.WindowState = FormWindowState.Normal
            Me.Refresh()
        End If

        'ProgressBar1-Max
        ProgressBar1.Minimum = 0 'mindestens 1
        If oSelSet.Count > 0 Then
            ProgressBar1.Maximum = oSelSet.Count
        Else
            ProgressBar1.Maximum = 1
        End If
        ToolStripStatusLabel1.Visible = False
        ProgressBar1.Visible = True
        StatusStrip1.Refresh()
        ProgressBar1.Value = ProgressBar1.Minimum
        Me.Cursor = Cursors.WaitCursor

        ' Drawing units per metre: a mm drawing gives 1000, cm 100 and m 1.
        Dim iEinheitenProMeter As Integer 'Faktor: Meter, Zentimeter oder Millimeter
        'Bem Einheit
        If RadioButton1.Checked Then iEinheitenProMeter = 1000
        If RadioButton2.Checked Then iEinheitenProMeter = 100
        If RadioButton3.Checked Then iEinheitenProMeter = 1

        ' Starts from the stored number but is replaced by the text of the checked factor button,
        ' e.g. "0.75".
        Dim faktor As String = My.Settings.Faktor
        'Faktor
        If RadioButton4.Checked Then faktor = RadioButton4.Text
        If RadioButton5.Checked Then faktor = RadioButton5.Text
        If RadioButton6.Checked Then faktor = RadioButton6.Text

        Dim iBemZaehler As Integer = 0
        Dim iGesperrt As Integer = 0
        Dim iNichtUebereinstimmend As Integer = 0
        Dim iGeaendert As Integer = 0

        If oSelSet.Count > 0 Then
            For Each oEntity In oSelSet
                ProgressBar1.Value = ProgressBar1.Value + 1
                iBemZaehler = iBemZaehler + 1

                With oEntity

                    ' Locked layers are checked first, so a locked dimension is counted as locked
                    ' even if it would also fail the type check.
                    If ThisDrawing.Layers.Item(oEntity.layer).Lock Then
                        iGesperrt = iGesperrt + 1
                    ElseIf CheckBox3.Checked AndAlso _
                       (oEntity.ObjectName <> "AcDbRotatedDimension" And _
                        oEntity.ObjectName <> "AcDbAlignedDimension") Then
                        iNichtUebereinstimmend = iNichtUebereinstimmend + 1
                    Else
                        iGeaendert = iGeaendert + 1

                        Dim dblMass As Double
                        Dim sMassNeu As String
                        Dim objArray As Object
                        Dim iPosKomma As Integer

                        ' Values below one metre are written in centimetres and larger values in
                        ' metres. iEinheitenProMeter is the number of drawing units per metre.
                        If oEntity.Measurement < iEinheitenProMeter Then

                            ' Below one metre the value is written in centimetres; e.g. 875 in a
                            ' mm drawing gives 875 / 1000 * 100 = 87.5.
                            dblMass = (oEntity.Measurement / iEinheitenProMeter) * 100

                            ' 1 mm precision keeps one decimal of a centimetre and rounds in 0.5
                            ' cm steps; 0.1 mm keeps two decimals and rounds in 0.25 cm steps.
                            If RadioButton7.Checked = True Then
                                'Genauigkeit "1" mm 
                                dblMass = Math.Round(dblMass, 1) 'Auf eine Nachkommastelle runden
                                'Rundungshilfe Faktor 5
                                If CheckBox4.Checked Then dblMass = RundenAuf_050(dblMass, True)
                            Else
                                'Genauigkeit "0.1" mm
                                dblMass = Math.Round(dblMass, 2) 'Auf zwei Nachkommastellen runden
                                'Rundungshilfe Faktor 2.5
                                If CheckBox4.Checked Then dblMass = RundenAuf_025(dblMass, True)
                            End If

                            sMassNeu = CStr(dblMass)
                            ' CStr and Format follow the current culture, so its decimal separator
                            ' is swapped for the dimension's own separator. The Split below looks for
                            ' that separator.
                            sMassNeu = Replace(sMassNeu, Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator, .DecimalSeparator)

                            'Bemassung auf Meter in Zentimeter
                            iPosKomma = InStr(1, sMassNeu, .DecimalSeparator, CompareMethod.Text)
                            ' Example: "87.5" with CheckBox1 becomes "87" with a raised "5"; a
                            ' whole number like "87" has no separator and is written plainly.
                            If iPosKomma > 0 And CheckBox1.Checked = True Then
                                objArray = Split(sMassNeu, .DecimalSeparator, , CompareMethod.Text)

                                ' MTEXT codes: \A1 centres the text vertically, \H<factor>x scales
                                ' the height relative to the current one, e.g. "0.75" & "0000"
                                ' gives \H0.750000x, and \S5^; stacks the digit as a superscript.
                                .TextOverride = "\A1;" & objArray(0) & "\Q;{\A1;{\H" & faktor & "0000x;\S" & objArray(1) & "^;}}"
                            Else
                                .TextOverride = "\A1;" & sMassNeu
                            End If

                        Else
                            ' One metre and more is written in metres; e.g. 2375 in a mm drawing
                            ' gives 2.375.
                            dblMass = (oEntity.Measurement / iEinheitenProMeter)
                            If RadioButton7.Checked = True Then
                                'Genauigkeit "1" mm 
                                dblMass = Math.Round(dblMass, 3) 'Auf drei Nachkommastellen runden
                                'Rundungshilfe Faktor 5
                                If CheckBox4.Checked Then dblMass = RundenAuf_050(dblMass, False)
                                ' "0.00#" keeps at least two decimals, so 2.4 becomes "2.40" and
                                ' 2.375 stays "2.375".
                                sMassNeu = Format(dblMass, "0.00#")
                            Else
                                'Genauigkeit "0.1" mm
                                dblMass = Math.Round(dblMass, 4) 'Auf vier Nachkommastellen runden
                                'Rundungshilfe Faktor 2.5
                                If CheckBox4.Checked Then dblMass = RundenAuf_025(dblMass, False)
                                sMassNeu = Format(dblMass, "0.00##")
                            End If
                            sMassNeu = Replace(sMassNeu, Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator, .DecimalSeparator)

                            'Bemassung cm in m
                            If CheckBox1.Checked Then
                                objArray = Split(sMassNeu, .DecimalSeparator, , CompareMethod.Text)
                                ' Only decimals beyond the second are raised; e.g. "2.375" becomes
                                ' "2.37" with a raised "5", while "2.40" is written plainly.
                                If Len(objArray(1)) > 2 Then
                                    Dim str1 As String = objArray(0)
                                    Dim str2 As String = Strings.Left(objArray(1), 2)
                                    Dim str3 As String = Strings.Right(objArray(1), Len(objArray(1)) - 2)
                                    .TextOverride = "\A1;" & str1 & .DecimalSeparator & str2 & "\Q;{\A1;{\H" & faktor & "0000x;\S" & str3 & "^;}}"
                                Else
                                    .TextOverride = "\A1;" & sMassNeu
                                End If
                            Else
                                .TextOverride = "\A1;" & sMassNeu
                            End If

                        End If

                        'Textfarbe ändern
                        If CheckBox2.Checked Then
                            ' Colour XData is read under an older application name and then under
                            ' this program's, so a colour saved by either is put back before the
                            ' current colour is saved again; repeated Apply therefore keeps the
                            ' original colour, not the one set last time.
                            Dim Types As Object = Nothing
                            Dim lstArray As Object = Nothing
                            Try
                                ' lstArray(0) holds the application name and lstArray(1) the
                                ' stored colour; an entity without this XData throws and the step
                                ' is skipped.
                                oEntity.GetXData("evdeRen_BauBem", Types, lstArray)
                                .TextColor = lstArray(1)

                                Dim xType2(0) As Short
                                Dim xValue2(0) As Object
                                xType2(0) = 1001
                                xValue2(0) = "evdeRen_BauBem"

                                ' Writing only the 1001 name entry removes the older application's
                                ' colour data, so it is taken over once.
                                oEntity.SetXData(xType2, xValue2)
                            Catch
                            End Try

                            Try
                                oEntity.GetXData("MELLAREN_iXDim", Types, lstArray)
                                .TextColor = lstArray(1)
                            Catch
                            End Try

                            'änderung speichern
                            Dim xType(1) As Short
                            Dim xValue(1) As Object
                            ' Group 1001 names the application and 1070 holds the colour as an
                            ' integer.
                            xType(0) = 1001
                            xValue(0) = "MELLAREN_iXDim"
                            xType(1) = 1070
                            xValue(1) = .TextColor
                            oEntity.SetXData(xType, xValue)

                            'neue Textfarbe setzen
                            Select Case ComboBox1.SelectedIndex
                                Case 0 : .TextColor = BricscadDb.ACAD_COLOR.acByLayer
                                Case 1 : .TextColor = BricscadDb.ACAD_COLOR.acByBlock
                                ' Example: index 5 sets colour 4, matching the list built in
                                ' LoadSettings.
                                Case Else : .TextColor = ComboBox1.SelectedIndex - 1
                            End Select

                        End If

                        ' A centimetre value that rounds up to 100, e.g. 999.96 mm giving 99.996
                        ' and then 100, is shown as "1" & separator & "00" in metre style instead.
                        If .TextOverride = "\A1;100" Then
                            .TextOverride = "\A1;1" & .DecimalSeparator & "00"
                        End If

                        ' Prefix and suffix are put around the new text.
                        .TextOverride = .TextPrefix & .TextOverride & .TextSuffix
                        .Update()
                    End If
                End With
            Next
        End If

        ' The selection set is removed after use and the progress bar gives the status label its
        ' place back.
        oSelSet.Delete()
        Me.Cursor = Cursors.Default
        ProgressBar1.Value = ProgressBar1.Minimum
        ProgressBar1.Visible = False
        ToolStripStatusLabel1.Visible = True

        Dim strZaehler As String = strOBJECTSSELECTED & ": " & iBemZaehler.ToString
        Dim strGeaendert As String = strOBJECTSCHANGED & ": " & iGeaendert.ToString
        Dim strGesperrt As String = ""
        Dim strNichtUebereinstimmend As String = ""
        If iGesperrt > 0 Then strGesperrt = vbCrLf & strOBJECTSLOCKED & ": " & iGesperrt.ToString
        If iNichtUebereinstimmend > 0 Then strNichtUebereinstimmend = vbCrLf & strOBJECTSDIDNOTMATCH & ": " & iNichtUebereinstimmend.ToString
        ' Locked and mismatched counts are only listed when non-zero.
        Dim strMsgBox As String = strZaehler & vbCrLf & strGeaendert & vbCrLf & strGesperrt & strNichtUebereinstimmend
        MsgBox(strMsgBox, MsgBoxStyle.Information, strAPPLY)

    End Sub

#End Region
#Region "Restore"
    ''' <summary>
    ''' Undoes Button1_Click on the selected dimensions: the stored text colour is put back, the
    ''' colour XData is cleared and TextOverride is emptied so the measured value shows again.
    ''' Locked-layer and, with CheckBox3, non-rotated/aligned entities are only counted.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If CAD_Connect() = False Then Exit Sub

        Dim oSelSet As BricscadApp.AcadSelectionSet
        Dim arrFilterType(0) As Short
        Dim arrFilterData(0) As Object
        arrFilterType(0) = 0
        arrFilterData(0) = "DIMENSION"

        CAD_ClearSelSets()
        oSelSet = ThisDrawing.SelectionSets.Add("FilterSelectionSet")

        If RadioButton9.Checked Then
            oSelSet.Select(BricscadDb.AcSelect.acSelectionSetAll, , , arrFilterType, arrFilterData)
        Else
            Me.WindowState = FormWindowState.Minimized
            oSelSet.SelectOnScreen(arrFilterType, arrFilterData)
            Me.WindowState = FormWindowState.Normal
            Me.Refresh()
        End If

        'ProgressBar1-Max
        ProgressBar1.Minimum = 0 'mindestens 1
        If oSelSet.Count > 0 Then
            ProgressBar1.Maximum = oSelSet.Count
        Else
            ProgressBar1.Maximum = 1
        End If
        ToolStripStatusLabel1.Visible = False
        ProgressBar1.Visible = True
        StatusStrip1.Refresh()
        ProgressBar1.Value = ProgressBar1.Minimum
        Me.Cursor = Cursors.WaitCursor

        Dim iBemZaehler As Integer = 0
        Dim iGesperrt As Integer = 0
        Dim iNichtUebereinstimmend As Integer = 0
        Dim iBemZaehler_archdim As Integer = 0
        Dim iGeaendert As Integer = 0

        If oSelSet.Count > 0 Then

            For Each ent In oSelSet
                ProgressBar1.Value = ProgressBar1.Value + 1
                iBemZaehler = iBemZaehler + 1

                With ent
                    'Layer gesperrt?
                    If ThisDrawing.Layers.Item(ent.layer).Lock Then
                        ' The same skip rules as in Button1_Click, so both buttons act on the same
                        ' set of entities.
                        iGesperrt = iGesperrt + 1
                        'RotatedDimension & AlignedDimension
                    ElseIf CheckBox3.Checked AndAlso _
                           (ent.ObjectName <> "AcDbRotatedDimension" And _
                            ent.ObjectName <> "AcDbAlignedDimension") Then
                        iNichtUebereinstimmend = iNichtUebereinstimmend + 1
                        'keine Sperre
                    Else

                        ' Counts every entity that reaches the restore step; the message compares
                        ' it with iGeaendert.
                        iBemZaehler_archdim += 1

                        Dim Types As Object = Nothing
                        Dim lstArray As Object = Nothing
                        Try
                            ' Colour saved under the older application name is restored and that
                            ' XData is cleared.
                            ent.GetXData("evdeRen_BauBem", Types, lstArray)
                            .TextColor = lstArray(1)
                            ' iGeaendert rises once per XData entry found, so an entity carrying
                            ' both entries counts twice.
                            iGeaendert = iGeaendert + 1
                            'änderung speichern
                            Dim xType2(0) As Short
                            Dim xValue2(0) As Object
                            xType2(0) = 1001
                            xValue2(0) = "evdeRen_BauBem"
                            ent.SetXData(xType2, xValue2)
                        Catch
                        End Try

                        Try
                            ent.GetXData("MELLAREN_iXDim", Types, lstArray)
                            .TextColor = lstArray(1)
                            ' Colour saved by Button1_Click is restored here.
                            iGeaendert = iGeaendert + 1
                        Catch
                        End Try

                        'RestoreTextOverride
                        Dim xType(0) As Short
                        Dim xValue(0) As Object
                        xType(0) = 1001
                        xValue(0) = "MELLAREN_iXDim"
                        Try
                            ' Writing only the name clears this program's colour data; the
                            ' override is then emptied for every processed entity whether or not
                            ' colour data was found, but left unchanged if SetXData throws.
                            ent.SetXData(xType, xValue)
                            .TextOverride = ""
                            .Update()
                        Catch

                        End Try

                    End If
                End With
            Next

        End If

        oSelSet.Delete()
        Me.Cursor = Cursors.Default
        ProgressBar1.Value = ProgressBar1.Minimum
        ProgressBar1.Visible = False
        ToolStripStatusLabel1.Visible = True

        Dim strZaehler As String = strOBJECTSSELECTED & ": " & iBemZaehler.ToString
        Dim strGeaendert As String = strOBJECTSRESTORED & ": " & iGeaendert.ToString
        Dim strGesperrt As String = ""
        Dim strNichtUebereinstimmend As String = ""
        Dim strZaehler_archdim As String = ""
        If iGesperrt > 0 Then strGesperrt = vbCrLf & strOBJECTSLOCKED & ": " & iGesperrt.ToString
        If iNichtUebereinstimmend > 0 Then strNichtUebereinstimmend = vbCrLf & strOBJECTSDIDNOTMATCH & ": " & iNichtUebereinstimmend.ToString
        ' Entities that went through the restore step with no colour XData found are reported as
        ' not processed by this program.
        If iGeaendert < iBemZaehler_archdim Then _
        strZaehler_archdim = vbCrLf & strOBJECTSWERENOARCHDIM & ": " & (iBemZaehler_archdim - iGeaendert).ToString
        Dim strMsgBox As String = strZaehler & vbCrLf & strGeaendert & vbCrLf & strGesperrt & strNichtUebereinstimmend & strZaehler_archdim
        MsgBox(strMsgBox, MsgBoxStyle.Information, strRESTORE)

    End Sub

#End Region
#Region "Funktionen"
    ''' <summary>
    ''' Rounds a centimetre value to 0.5 steps (5 mm); with cm = False the input is in metres and is
    ''' scaled to centimetres and back. Example: 2.374 m gives 237.4, whole part 237, fraction 0.4,
    ''' so 237.5 and the result 2.375.
    ''' </summary>
    Public Function RundenAuf_050(ByVal dblDIM As Double, ByVal cm As Boolean) As Double
        If cm = False Then dblDIM *= 100

        ' Math.Floor returns a Double, which is converted implicitly to Integer here.
        Dim volleMM As Integer = Math.Floor(dblDIM)
        Dim mm As Double = dblDIM - volleMM

        ' Fraction below 0.25 rounds down to 0, below 0.75 to 0.5, otherwise up to the next whole
        ' centimetre.
        Dim zwP As Double = 1
        If mm < 0.75 Then zwP = 0.5
        If mm < 0.25 Then zwP = 0

        If cm = True Then
            RundenAuf_050 = volleMM + zwP
        Else
            RundenAuf_050 = (volleMM + zwP) / 100
        End If
    End Function
    ''' <summary>
    ''' Same as RundenAuf_050 with 0.25 cm (2.5 mm) steps. Example: 87.36 cm has fraction 0.36,
    ''' which is below 0.375, so the result is 87.25.
    ''' </summary>
    Public Function RundenAuf_025(ByVal dblDIM As Double, ByVal cm As Boolean) As Double
        If cm = False Then dblDIM *= 100

        Dim volleMM As Integer = Math.Floor(dblDIM)
        Dim mm As Double = dblDIM - volleMM

        ' The thresholds lie halfway between the steps 0, 0.25, 0.5, 0.75 and 1, so each fraction
        ' goes to its nearest step.
        Dim zwP As Double = 1
        If mm < 0.875 Then zwP = 0.75
        If mm < 0.625 Then zwP = 0.5
        If mm < 0.375 Then zwP = 0.25
        If mm < 0.125 Then zwP = 0

        If cm = True Then
            RundenAuf_025 = volleMM + zwP
        Else
            RundenAuf_025 = (volleMM + zwP) / 100
        End If
    End Function

#End Region

End Class
