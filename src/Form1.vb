' Main window of a file viewer: a path that is typed, dropped, passed on the command line or
' picked in the drive, folder and file browser goes through ViewFile, which shows it as a picture,
' as multimedia in wmpMain, or as RTF or plain text in rtfText, and fills the status bar with its
' file properties. Viewing is a chain: the automatic mode tries Image.FromFile and hands anything
' else to wmpMain, whose Error event calls ViewFile again in a second passage that tries RTF, then
' plain text, then forced text. FileInView and FileInViewType are the shared state that the menus,
' zoom, rotation, find and status bar read to know what is shown. lstFiles holds the listed paths,
' and selecting an item by click, by the arrow buttons, by a single drop or by the slideshow timer
' views it. Every user-facing string is looked up by XPath in an XML language file under the
' element named by PreferredLang, so Doc and Nav must be loaded before any lookup.
#Region "Import"
Imports System.ComponentModel
Imports System.IO
Imports System.Media.SystemSound
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32
Imports System.Web
Imports System.Web.HttpUtility
Imports System.Runtime.InteropServices
Imports System.Globalization.CultureInfo
Imports System.Xml
Imports System.Xml.XPath
#End Region

Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the splash window while the Form1 constructor loads the language file and builds the
    ''' controls, then closes it before the message loop starts; Refresh paints the splash at once,
    ''' because no message loop is running yet to paint it.
    ''' </summary>
    <STAThread()> Public Shared Sub Main()
        Application.EnableVisualStyles()
        Application.DoEvents()
        Dim mainForm As Form1
        Dim splash As New frmSplash
        splash.Show()
        splash.Refresh()
        mainForm = New Form1
        splash.Close()
        Application.Run(mainForm)
    End Sub

    ''' <summary>
    ''' The order matters: PreferredLang is read from the registry first, then the XML file is
    ''' loaded, and only after InitializeComponent do CompileComboLang and ApplyLanguage run, since
    ''' they write into controls and look strings up under PreferredLang.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ReadUICultureRegistryKey()
        Try
            ' With no resolver, the loader fetches no external DTD or entity that the language
            ' file might reference.
            Doc.XmlResolver = Nothing
            ' Read beside the program's assembly, whatever the current working directory.
            Doc.Load(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Form1).Assembly.Location), XMLFilePath))
            Nav = Doc.CreateNavigator()
        Catch ex As Exception
            ' On a load failure the message is shown and construction continues with Nav unset,
            ' and the string lookups that follow depend on it.
            MsgBox(ex.Message)
        End Try

        InitializeComponent()
        CompileComboLang()
        ApplyLanguage()
    End Sub

#Region "Dichiarazioni"
    ' Information about this application
    Friend Const AppName As String = "Fenrara FileXplorer 5"
    Private Declare Function FindWindowEx Lib "user32" Alias "FindWindowExA" (ByVal hWnd1 As Long, ByVal hWnd2 As Long, ByVal lpsz1 As String, ByVal lpsz2 As String) As Long
    ''' <summary>
    ''' SHAutoComplete attaches shell autocompletion to an edit control's window handle; Form1_Load
    ''' uses it on txtPath with SHACF_FILESYSTEM.
    ''' </summary>
    Private Declare Function SHAutoComplete Lib "Shlwapi.dll" (ByVal hWndEdit As IntPtr, ByVal dwFlags As Integer) As Integer
    ''' <summary>
    ''' Fills the handles of a large and a small icon for one index of a file; ViewIcons uses it
    ''' first to count a file's icons and then to fetch them one by one.
    ''' </summary>
    Private Declare Function ExtractIconEx Lib "shell32.dll" Alias "ExtractIconExA" (ByVal lpszFile As String, ByVal nIconIndex As Integer, <Out()> ByRef phiconLarge As IntPtr, <Out()> ByRef phiconSmall As IntPtr, ByVal nIcons As Integer) As Integer
    Public Declare Auto Function ExtractIcon Lib "shell32" Alias "ExtractIcon" (ByVal hInstance As IntPtr, ByVal lpszExeFileName As String, ByVal nIconIndex As Integer) As IntPtr
    ''' <summary>
    ''' Flag values passed to SHAutoComplete as dwFlags; SHACF_FILESYSTEM is the only one used in
    ''' this class.
    ''' </summary>
    Enum SaisieSemiAuto
        SHACF_DEFAULT = 0
        SHACF_FILESYSTEM = 1
        SHACF_URLHISTORY = 2
        SHACF_URLMRU = 4
        SHACF_URLALL = 6
        SHACF_FILESYS_ONLY = 16
    End Enum

    ''' <summary>
    ''' TextToFind and FindStart persist between Find and Find Next; FindStart stays 0 until Find
    ''' Next moves it past the current selection, and a later Find also starts from there.
    ''' </summary>
    Private TextToFind As String ' Text to search
    Private FindStart As Long = 0 ' From where start search
    Private AllHidden As Boolean = False ' Are files hidden?

    ' Variables to manage the show opening
    ' Like a golden rule, I not suggest to use Viewmode.ForcedText
    Private FileInView As String
    ''' <summary>
    ''' The menus' Popup handlers, find, zoom and the status bar type text all branch on this value,
    ''' so each display path sets it as soon as its content is shown.
    ''' </summary>
    Private FileInViewType As ViewTypes = ViewTypes.NoneSelected
    ''' <summary>
    ''' ViewMode says how ViewFile should try to open a file, while ViewTypes records what actually
    ''' got shown.
    ''' </summary>
    Private Enum ViewMode
        Automatic
        Text
        RTFText
        ForcedText
    End Enum
    Private Enum ViewTypes
        NoneSelected
        Image
        Text
        RTF
        Multimedia
        ForcedText
    End Enum

    ''' <summary>
    ''' Set by Zoom so that a resize does not undo a manual zoom; ViewFile clears it for each new
    ''' file.
    ''' </summary>
    Private DisableFit As Boolean = False ' If True exit from "Fit" sub

    ' Picture management
    Private ClickOnPic As Boolean = False ' Picture scroll
    ''' <summary>
    ''' Mouse position inside picPicture when the drag started, used by picPicture_MouseMove.
    ''' </summary>
    Private StartX, StartY As Long

    ' Form management
    Private WindowStatus As FormWindowState = FormWindowState.Normal ' Hide/Show

    'About Box ans Register Box
    Private about As New frmAbout
    ''' <summary>
    ''' The About and register windows are created once with the form and reused; AllTop keeps their
    ''' TopMost in step with the main window.
    ''' </summary>
    Private register As New frmRegister
    ' Obviously this variable refers to registration, to know if is done
    Private registered As Boolean = False
    ''' <summary>
    ''' Shared key handle: ObtainRegisterName opens it under HKEY_LOCAL_MACHINE,
    ''' WriteUICultureRegistryKey may create it under HKEY_CURRENT_USER, and the language is written
    ''' through it.
    ''' </summary>
    Private Shared regAccess As Microsoft.Win32.RegistryKey
    ''' <summary>
    ''' RegViewCount counts viewed files and RegTempRnd is the count at which the reminder appears;
    ''' ViewFile draws a new RegTempRnd after each reminder.
    ''' </summary>
    Private RegViewCount As Integer = 0
    Private RegTempRnd As Integer = 60
    ''' <summary>
    ''' In Visual Basic a backslash is no escape character, so the doubled backslashes stay in the
    ''' string as written; the lookups under both registry roots use this same path.
    ''' </summary>
    Private Shared regPath As String = "SOFTWARE\\Fenrara\\FileXplorer" ' This is the reg path
#End Region

#Region "Load"
    Public Shared Function VerifyRegistration() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Returns the CN value of the key, or an empty string when the key cannot be opened; a key
    ''' without that value gives Nothing.
    ''' </summary>
    Public Shared Function ObtainRegisterName() As String
        regAccess = Registry.LocalMachine.OpenSubKey(regPath, True)
        If regAccess Is Nothing Then
            Return ""
        Else
            Dim val As String = regAccess.GetValue("CN")
            Return val
        End If
    End Function
    ''' <summary>
    ''' All of the setup runs inside one Try with an empty Catch, so the first failure silently
    ''' skips every later step, including the command-line list and the zoom entries.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try 'Needed in design-time in Vs.Net
            registered = VerifyRegistration() ' Verifica registrazione
            mnuRegister.Visible = Not registered 'Nasconde l'opzione "Registrati" se il prog è registrato
            AllTop(True) ' Makes top most
            ShowFiles(False) 'Nasconde il pannello a sinistra di default
            Me.Width = 400
            Me.Height = 300
            ' Places the 400 by 300 window at the top right of the working area with a 10 pixel
            ' margin: Left is the working width minus 410.
            Me.Top = SystemInformation.WorkingArea.Top + 10
            Me.Left = (SystemInformation.WorkingArea.Width - (Me.Width + 10))
            SHAutoComplete(Me.txtPath.Handle, SaisieSemiAuto.SHACF_FILESYSTEM) ' activate AutoComplete for TxtPath
            ' Drops are accepted on the form and on each viewing control, all of them handled by
            ' Form1_DragOver and Form1_DragDrop.
            Me.AllowDrop = True
            Me.lblError.AllowDrop = True
            Me.picPicture.AllowDrop = True
            Me.rtfText.AllowDrop = True
            ' picPicture floats inside pnlPicture with StretchImage, so Fit, Zoom and rotation
            ' size and place it by hand, while the panel, the label and the text box fill the
            ' area.
            Me.picPicture.Dock = DockStyle.None
            Me.picPicture.SizeMode = PictureBoxSizeMode.StretchImage
            Me.pnlPicture.Dock = DockStyle.Fill
            Me.lblError.Dock = DockStyle.Fill
            Me.rtfText.Dock = DockStyle.Fill
            ' Clears the properties and shows the starting message before anything is loaded.
            ResetView()

            Dim vCommand As String, vTemp() As String
            Dim vStrSplit As String
            ' The command line is split at double quotes, so "C:\a b.txt" "C:\c.jpg" gives an
            ' empty piece, C:\a b.txt, a space, C:\c.jpg and an empty piece; blank pieces are
            ' skipped and two entries remain, while unquoted paths separated by spaces stay a
            ' single entry.
            vStrSplit = Chr(34)
            vCommand = Command()
            vTemp = vCommand.Split(vStrSplit.ToCharArray())
            For i As Long = 0 To vTemp.Length - 1
                If Trim(vTemp(i)) <> "" Then lstFiles.Items.Add(vTemp(i))
            Next
            ' Any path given on the command line brings the list tab forward.
            If lstFiles.Items.Count > 0 Then tabFiles.SelectedTab = TabDAD
            ' Set picture default mouse pointer
            picPicture.Cursor = New Cursor(Me.GetType(), "hand.ico")

            If Not VerifyRegistration() Then
                ShowRegistrationMessage()
            End If
            ' The list buttons and the slideshow controls are enabled only while the list holds
            ' something.
            CheckAllowFilesControl()

            ' Setting up the zoom
            With cmbZoom
                ' The steps run from 500% at index 0 down to 10% at index 17; index 8 is 100%,
                ' which ViewFile and the zoom menus rely on.
                .Items.Add("500%")
                .Items.Add("450%")
                .Items.Add("400%")
                .Items.Add("350%")
                .Items.Add("300%")
                .Items.Add("250%")
                .Items.Add("200%")
                .Items.Add("150%")
                .Items.Add("100%")
                .Items.Add("90%")
                .Items.Add("80%")
                .Items.Add("70%")
                .Items.Add("60%")
                .Items.Add("50%")
                .Items.Add("40%")
                .Items.Add("30%")
                .Items.Add("20%")
                .Items.Add("10%")
                .SelectedIndex = 8 ' Default: 100%
            End With
        Catch
        End Try
    End Sub
#End Region

#Region "Managing global events and functions"
    ''' <summary>
    ''' Nesting count of hourglass requests, never below 0.
    ''' </summary>
    Dim screenCounter As Int16
    ''' <summary>
    ''' Requests nest: two calls with True and one with False leave the count at 1 and the wait
    ''' cursor on; the cursor changes only when the count crosses between 0 and 1, and extra False
    ''' calls stop at 0.
    ''' </summary>
    Private Sub DoHourglass(ByVal showHourglass As Boolean)
        Dim wasHourglass As Boolean = screenCounter > 0

        If showHourglass Then screenCounter += 1 Else screenCounter -= 1
        If screenCounter < 0 Then screenCounter = 0
        Dim IsHourglass As Boolean = screenCounter > 0

        If IsHourglass <> wasHourglass Then
            If screenCounter > 0 Then Cursor = Cursors.WaitCursor Else _
                                      Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Scales a byte count to the largest unit it reaches: 1536 gives 1.5 and KB, printed as 1.50
    ''' KB with the culture's separators, while 500 prints as 500 byte with no decimals.
    ''' </summary>
    Private Function AdjustLength(ByVal Length As Double) As String
        'Controlla e aggiusta l'unità di misura delle dimensioni delle immagini
        Dim MisUnit As String
        Select Case Length
            Case Is < 1024
                Length = Length
                MisUnit = "byte"
            Case Is < 1024 ^ 2
                Length = Length / 1024
                MisUnit = "KB"
            Case Is < 1024 ^ 3
                Length = Length / 1024 ^ 2
                MisUnit = "MB"
            Case Is < 1024 ^ 4
                Length = Length / 1024 ^ 3
                MisUnit = "GB"
            Case Is < 1024 ^ 5
                Length = Length / 1024 ^ 4
                MisUnit = "TB"
        End Select
        If MisUnit = "byte" Then
            Return Format(Length, "#0") & " " & MisUnit
        Else : Return Format(Length, "###,###,###,##0.00") & " " & MisUnit
        End If
    End Function
    Private Sub ShowRegistrationMessage()
        MsgBox("Questa copia di " & AppName & " non è registrata." & vbNewLine & vbNewLine & _
               "Per registrarla fare clic su ""Registra"" nel menu. Una volta registrata non comparirà più questo messaggio!", _
               MsgBoxStyle.Information)
        Exit Sub
    End Sub
    ''' <summary>
    ''' The first passage reads txtPath, handles an empty path, a folder, a missing file and a big
    ''' file, and lists the file's icons; the second passage, called from wmpMain_Error, skips all
    ''' of that and only tries the text modes on the same FileInView.
    ''' </summary>
    Private Sub ViewFile(Optional ByVal ViewFileMode As ViewMode = ViewMode.Automatic, Optional ByVal SecondPassage As Boolean = False)
        ' Display file or update file view
        ' ViewFileMode specifies how the file is displayed
        ' SecondPassage specifies if an early error message was displayed...

        If Not chkExplore.Checked Then Exit Sub

        ' FIRST PASSAGE
        If Not SecondPassage Then

            ' Initialization
            FileInView = txtPath.Text
            If Not VerifyRegistration() Then
                RegViewCount += 1
                If RegViewCount = RegTempRnd Then
                    ShowRegistrationMessage()
                    RegViewCount = 0
                    ' Int(21 * Rnd() + 40) draws the next reminder count from 40 to 60: Rnd is
                    ' below 1, so the product stays below 21.
                    RegTempRnd = Int(21 * Rnd() + 40)
                End If
            End If

            ' Verify if the txtPath is empty... and after reset view
            If FileInView = "" Then
                ' An empty path clears the view and shows the drop hint.
                ResetView()
                Exit Sub
            End If

            ' Stays True unless FileInfo rejects the path in the Try below.
            Dim DriveReady As Boolean = True
            ' Verify if file exists
            Try
                ShowMessage(ObtainStringLang("strTryOpen"))
                ' A new file gets automatic fitting again after any zoom of the previous one.
                DisableFit = False
                Dim FileToverify As New FileInfo(FileInView)

                ' Verify if is a folder
                If IO.Directory.Exists(FileInView) Then
                    ' A folder is not displayed: its properties go to the status bar and the file
                    ' panel opens so that it can be browsed.
                    ShowMessage(ObtainStringLang("strFolder"))
                    FileInViewType = ViewTypes.NoneSelected
                    DisplayFileProperties(FileInView)
                    ShowFiles(True)
                    Exit Sub
                End If
                ' Verify is it exists..
                If Not FileToverify.Exists Then
                    ' A missing file hides the status bar panels and leaves the type as
                    ' NoneSelected.
                    ShowMessage(ObtainStringLang("strDntExist"))
                    FileInViewType = ViewTypes.NoneSelected
                    DisplayFileProperties("")
                    Exit Sub
                End If
            Catch exc As ArgumentException
                ' FileInfo throws ArgumentException for a path it cannot accept; the message is
                ' shown, but the code still goes on to the display step below with DriveReady
                ' False, skipping only the size check and the icons.
                ShowMessage(ObtainStringLang("strDl"))
                DisplayFileProperties("")
                DriveReady = False
            End Try

            If DriveReady Then
                ' Ask for confirmation before opening big files
                Try
                    ShowMessage(ObtainStringLang("strCalc"))
                    Dim InfoFile As New FileInfo(FileInView)

                    ' No confirmation is asked while the slideshow runs; the limit of 10485760
                    ' bytes is 10 × 1024 × 1024.
                    If Not chkScroll.Checked Then
                        If InfoFile.Length >= 10485760 Then ' If the file is over 10 Mb
                            If MsgBox(ObtainStringLang("strOverSize1") & AdjustLength(InfoFile.Length) & ObtainStringLang("strOverSize2"), _
                                      MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation) = MsgBoxResult.No Then
                                ShowMessage(ObtainStringLang("strOpenCanceled"))
                                Exit Sub
                            End If
                        End If
                    End If
                Catch exc As ArgumentException
                    ShowMessage(ObtainStringLang("strNoDim"))
                End Try
                ShowMessage(ObtainStringLang("strOpening"))
                ' Icons are listed before the content is tried, for any file type.
                ViewIcons()
            End If
        End If

        ' View file with current preferences
        If mnuViewText.Checked Then ViewFileMode = ViewMode.ForcedText

        ' With the text view menu checked the mode is ForcedText on either passage: the RTF and
        ' plain-text tries are both skipped, and the last block loads the file as plain text
        ' labelled ForcedText.
        Select Case ViewFileMode

            Case ViewMode.Automatic
                ' Resets the rotation slider to its middle value 2, with OldtbRotateValue matched
                ' so the next user move is measured from there, and the zoom to index 8, which is
                ' 100%; any exception in this block, such as Image.FromFile refusing the file,
                ' hands the file to wmpMain, whose StateChange marks it Multimedia once it plays
                ' and whose Error calls back with RTFText.
                Try
                    'Reset zoom and rotation (for picture case)
                    tbRotate.Value = 2
                    OldtbRotateValue = 2
                    cmbZoom.SelectedIndex = 8
                    ' Tries to open Image
                    ShowPicture(Image.FromFile(FileInView))
                    FileInViewType = ViewTypes.Image
                    ShowControl(pnlPicture)
                    ' Sizes the new picture to the free area of the panel.
                    Fit()
                Catch
                    ' If the Image cannot be recognized, open in the video player...
                    wmpMain.FileName = FileInView
                End Try

            ' Reached from the second passage with RTFText, or with ForcedText from the view menu;
            ' each try that fails leaves Opened False for the next one.
            Case ViewMode.RTFText, ViewMode.Text, ViewMode.ForcedText
                Dim Opened As Boolean = False

                ' Try to open as RTF...
                If ViewFileMode = ViewMode.RTFText Then
                    Try
                        rtfText.ResetText()
                        ' Windows refuses a file that does not begin with {\rtf; Mono's RichTextBox reads
                        ' any file as RTF, so such a file is refused here to reach the plain-text try.
                        ' Only those five characters are read, not the whole file.
                        Dim Head(4) As Char
                        ' A file shorter than five characters leaves the rest of Head as null
                        ' characters, so the comparison fails and the file goes on to the
                        ' plain-text try.
                        Using Reader As New IO.StreamReader(FileInView)
                            Reader.Read(Head, 0, Head.Length)
                        End Using
                        ' The thrown exception is caught just below, leaving Opened False.
                        If New String(Head) <> "{\rtf" Then Throw New ArgumentException
                        rtfText.LoadFile(FileInView, RichTextBoxStreamType.RichText)
                        FileInViewType = ViewTypes.RTF
                        ShowControl(rtfText)
                        Opened = True
                    Catch
                    End Try
                End If

                ' Try to open as plain text...
                If Not Opened And ViewFileMode <> ViewMode.ForcedText Then
                    ' Plain text is tried for Text and RTFText, never for ForcedText.
                    Try
                        rtfText.ResetText()
                        rtfText.LoadFile(FileInView, RichTextBoxStreamType.PlainText)
                        FileInViewType = ViewTypes.Text
                        ShowControl(rtfText)
                        Opened = True
                    Catch
                    End Try
                End If

                ' Forced display in plain text mode
                If Not Opened Then
                    ' The same plain-text load as above, but labelled ForcedText, which the status
                    ' bar and the menus treat as text.
                    rtfText.ResetText()
                    rtfText.LoadFile(FileInView, RichTextBoxStreamType.PlainText)
                    FileInViewType = ViewTypes.ForcedText
                    ShowControl(rtfText)
                End If
        End Select
        ' Runs after the display step so that the type text reflects what is now shown.
        DisplayFileProperties(FileInView)
    End Sub
    ''' <summary>
    ''' Matches the control by its Name and hides the other three display controls, so only the
    ''' given one of pnlPicture, rtfText, wmpMain and lblError stays visible; the parameter is
    ''' untyped, so Visible and Name are resolved at run time.
    ''' </summary>
    Private Sub ShowControl(ByVal ControlToShow)
        ControlToShow.Visible = True
        Select Case ControlToShow.name
            Case "pnlPicture" 'if it is a photo
                rtfText.Visible = False
                lblError.Visible = False
                wmpMain.Visible = False
            Case "rtfText" 'if it is a text file
                pnlPicture.Visible = False
                lblError.Visible = False
                wmpMain.Visible = False
            Case "wmpMain" 'if it is a multimedia
                pnlPicture.Visible = False
                rtfText.Visible = False
                lblError.Visible = False
            Case "lblError" 'if it is an unknown file
                pnlPicture.Visible = False
                rtfText.Visible = False
                wmpMain.Visible = False
        End Select
    End Sub
    ''' <summary>
    ''' Lowers the slider one step and runs the Scroll handler by hand, which turns the picture by
    ''' 270 degrees; at the slider's minimum the Value assignment throws and the empty Catch makes
    ''' the menu do nothing.
    ''' </summary>
    Private Sub mnuImageRotate90_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuImageRotate90.Click
        Try
            tbRotate.Value -= 1
            tbRotate_Scroll(sender, e)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Raises the slider one step, which the Scroll handler turns into a 90 degree turn; at the
    ''' maximum the assignment throws and nothing happens.
    ''' </summary>
    Private Sub mnuImageRotate270_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuImageRotate270.Click
        Try
            tbRotate.Value += 1
            tbRotate_Scroll(sender, e)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Under Mono, libgdiplus crashes or leaves stale pixels when it turns an Image it has already
    ''' drawn, so each turn works on a fresh clone put in its place, and the drawn one is released.
    ''' </summary>
    Private Sub CloneShownPicture()
        ' Needs a picture in the box; the flip and rotation handlers reach it only for a shown
        ' image.
        ShowPicture(picPicture.Image.Clone)
    End Sub
    ''' <summary>
    ''' Puts Picture in the box and releases the one it replaces, with the file that one holds open.
    ''' </summary>
    Private Sub ShowPicture(ByVal Picture As Image)
        ' The old image is disposed only after the box holds the new one, so the box never keeps a
        ' disposed image.
        Dim Shown As Image = picPicture.Image
        picPicture.Image = Picture
        If Shown IsNot Nothing Then Shown.Dispose()
    End Sub
    Private Sub mnuImageReflexVert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuImageReflexVert.Click
        ' Windows raises the Image menu's Popup before a shortcut, and runs it only while the menu
        ' enables it; Mono does neither, so both are done here.
        mnuImage_Popup(sender, e)
        If Not mnuImageReflex.Enabled Then Exit Sub
        CloneShownPicture()
        ' RotateFlip changes the Image in place, so the box is told to repaint.
        picPicture.Image.RotateFlip(RotateFlipType.RotateNoneFlipY)
        picPicture.Refresh()
    End Sub
    Private Sub mnuImageReflexOrizz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuImageReflexOrizz.Click
        mnuImage_Popup(sender, e)
        If Not mnuImageReflex.Enabled Then Exit Sub
        CloneShownPicture()
        picPicture.Image.RotateFlip(RotateFlipType.RotateNoneFlipX)
        picPicture.Refresh()
    End Sub
    ''' <summary>
    ''' Works only for Text, RTF and ForcedText; TopMost is turned off while InputBox is open so the
    ''' dialog can come in front, then restored.
    ''' </summary>
    Private Sub mnuTextFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTextFind.Click
        If Not (FileInViewType = ViewTypes.Text Or FileInViewType = ViewTypes.RTF Or FileInViewType = ViewTypes.ForcedText) Then
            MsgBox("Nessun file di testo in visualizzazione!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim WasTop As Boolean = Me.TopMost
        Me.TopMost = False
        ' The previous search text is offered as the default.
        TextToFind = InputBox(ObtainStringLang("strFindInput"), ObtainStringLang("strFind"), TextToFind)
        Me.TopMost = WasTop
        rtfText.Focus()
        ' RichTextBoxFinds.None searches case-insensitively from FindStart to the end of the text.
        ' Under Mono, Find returns the match without selecting it, so the match is selected here.
        Dim Found As Integer = rtfText.Find(TextToFind, FindStart, Len(rtfText.Text), RichTextBoxFinds.None)
        If Found >= 0 Then rtfText.Select(Found, Len(TextToFind))
    End Sub
    ''' <summary>
    ''' Find Next starts right after the current selection: a three-letter match selected at 10
    ''' gives FindStart 13; with no search text yet, it falls back to the Find dialog.
    ''' </summary>
    Private Sub mnuTextFindNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTextFindNext.Click
        If TextToFind = "" Then
            mnuTextFind_Click(sender, e)
        Else
            FindStart = rtfText.SelectionStart + rtfText.SelectionLength
            rtfText.Focus()
            Dim Found As Integer = rtfText.Find(TextToFind, FindStart, Len(rtfText.Text), RichTextBoxFinds.None)
            If Found >= 0 Then rtfText.Select(Found, Len(TextToFind))
        End If
    End Sub
#End Region

#Region "Manage Properties"
    ''' <summary>
    ''' Kept as the single entry point for updating the status bar from a path.
    ''' </summary>
    Private Sub DisplayFileProperties(ByVal File As String)
        ObtainFileProperties(File)
    End Sub
    ''' <summary>
    ''' An empty path hides the panels, a folder gets blank type and size panels, and any exception
    ''' leaves the panels as they were.
    ''' </summary>
    Private Sub ObtainFileProperties(ByVal File As String)
        'Obtains file properties (size, creation, last access, type)
        If File = "" Then 'Exits is the string is empty
            Me.sbStatusBar.ShowPanels = False
            Exit Sub
        End If

        Try 'Tries to obtain file info
            Dim FileInViewInfo As New FileInfo(File)

            If IO.Directory.Exists(File) Then
                Me.StatusBarPanel1.Text = " "
                Me.StatusBarPanel2.Text = " "
                Me.StatusBarPanel3.Text = FileInViewInfo.Attributes.ToString
                Me.StatusBarPanel4.Text = FileInViewInfo.CreationTime.ToString
                Me.StatusBarPanel5.Text = FileInViewInfo.LastAccessTime.ToString
                Me.StatusBarPanel6.Text = FileInViewInfo.LastWriteTime.ToString
                Me.sbStatusBar.ShowPanels = True
                Exit Sub
            End If

            ' The type text comes from FileInViewType, so callers set that before calling here.
            Me.StatusBarPanel1.Text = FileInViewTypeString(FileInViewType) 'Displays the type
            Me.StatusBarPanel2.Text = AdjustLength(FileInViewInfo.Length)
            Me.StatusBarPanel3.Text = FileInViewInfo.Attributes.ToString
            Me.StatusBarPanel4.Text = FileInViewInfo.CreationTime.ToString
            Me.StatusBarPanel5.Text = FileInViewInfo.LastAccessTime.ToString
            Me.StatusBarPanel6.Text = FileInViewInfo.LastWriteTime.ToString
            Me.sbStatusBar.ShowPanels = True

        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Builds the type text from the control in use: the image's pixel size or the text box's
    ''' character count, so a 640 by 480 picture gives the image string followed by (640x480).
    ''' </summary>
    Private Function FileInViewTypeString(ByVal ViewType As ViewTypes)
        ' Returns the type of file, with some additional information
        Select Case ViewType
            Case ViewTypes.NoneSelected : Return ""
            Case ViewTypes.Image : Return ObtainStringLang("strImage") & " (" & picPicture.Image.Width & "x" & picPicture.Image.Height & ")"
            Case ViewTypes.Text : Return ObtainStringLang("strText") & " (" & rtfText.TextLength & " " & ObtainStringLang("strChars") & ") " & ObtainStringLang("strOrUnknown")
            Case ViewTypes.RTF : Return ObtainStringLang("strRTF") & " (" & rtfText.TextLength & " " & ObtainStringLang("strChars") & ")"
            Case ViewTypes.Multimedia : Return ObtainStringLang("strVideoAudio")
            Case ViewTypes.ForcedText : Return ObtainStringLang("strForcedText") & " (" & rtfText.TextLength & " " & ObtainStringLang("strChars") & ")"
        End Select
    End Function
#End Region

#Region "Handle menu"
    ''' <summary>
    ''' Refits on every resize (ignored while DisableFit is set) and keeps the last state that was
    ''' not minimized.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Fit()
        If Me.WindowState <> FormWindowState.Minimized Then WindowStatus = Me.WindowState
    End Sub
    ''' <summary>
    ''' Opens the path in txtPath with the program the shell associates with it; any failure is
    ''' ignored.
    ''' </summary>
    Private Sub mnuFileApri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileApri.Click
        Try
            Process.Start(txtPath.Text)
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' The two view items behave as a pair of options; ViewFile reads txtPath again and applies the
    ''' new mode.
    ''' </summary>
    Private Sub mnuViewAuto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuViewAuto.Click
        mnuViewAuto.Checked = True
        mnuViewText.Checked = False
        ViewFile(ViewMode.Automatic)
    End Sub
    Private Sub mnuViewText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuViewText.Click
        mnuViewAuto.Checked = False
        mnuViewText.Checked = True
        ViewFile(ViewMode.ForcedText)
    End Sub
#End Region

#Region "Manage picture"
    ''' <summary>
    ''' Status messages use lblError, so showing one replaces whatever file view was visible.
    ''' </summary>
    Private Sub ShowMessage(ByVal Messaggio As String)
        lblError.Text = Messaggio
        ShowControl(lblError)
    End Sub
    ''' <summary>
    ''' Scales the box to the free area of pnlPicture, its height less pnlPictureManagement, keeping
    ''' the image's proportions, and centres it.
    ''' </summary>
    Private Sub Fit()
        ' Fit the picture to the size of pnlView
        ' Everything is done withouth disorting the image

        If DisableFit Then Exit Sub ' See global variable

        ' With no image in the box, reading its size throws NullReferenceException, which is
        ' caught so that Fit does nothing.
        Try
            Dim ImgHeight As Long, ImgWidth As Long, _
            PicHeight As Long, PicWidth As Long, _
            LastFactor As Double

            ImgHeight = picPicture.Image.Height
            ImgWidth = picPicture.Image.Width

            ' Se l'immagine non supera il limite delle dimensioni del controllo PicPicture, allora si visualizza senza zoom (100%)

            If ImgHeight < (pnlPicture.Height - pnlPictureManagement.Height) And ImgWidth < (pnlPicture.Width) Then
                ' An image smaller than the free area in both directions is shown at its own size.
                PicHeight = ImgHeight
                PicWidth = ImgWidth
            Else

                'Trova il fattore di ridimensionamento
                If ImgHeight >= ImgWidth Then
                    ' For a tall or square image the height is fitted first, and the width is used
                    ' instead when the result is too wide.
                    LastFactor = (pnlPicture.Height - pnlPictureManagement.Height) / ImgHeight
                    If ImgWidth * LastFactor > pnlPicture.Width Then
                        LastFactor = pnlPicture.Width / ImgWidth
                    Else
                        LastFactor = pnlPicture.Width / ImgWidth
                        If ImgHeight * LastFactor > pnlPicture.Height - pnlPictureManagement.Height Then
                            LastFactor = (pnlPicture.Height - pnlPictureManagement.Height) / ImgHeight
                        End If
                    End If
                End If

                ' For a wide image, say 800 by 600 in a 400 by 250 free area, the width gives 0.5,
                ' but 600 × 0.5 = 300 is over 250, so the factor becomes 250 / 600 ≈ 0.417 and the
                ' box is 333 by 250.
                If ImgHeight < ImgWidth Then
                    LastFactor = pnlPicture.Width / ImgWidth
                    If ImgHeight * LastFactor > pnlPicture.Height - pnlPictureManagement.Height Then
                        LastFactor = (pnlPicture.Height - pnlPictureManagement.Height) / ImgHeight
                    Else
                        LastFactor = (pnlPicture.Height - pnlPictureManagement.Height) / ImgHeight
                        If ImgWidth * LastFactor > pnlPicture.Width Then
                            LastFactor = pnlPicture.Width / ImgWidth
                        End If
                    End If
                End If

                ' Calcolo delle nuove dimensioni
                PicHeight = LastFactor * ImgHeight
                PicWidth = LastFactor * ImgWidth
            End If

            'aggiornamento delle dimensioni del controllo picPicture, ovvero dell'immagine visualizzata
            picPicture.Height = PicHeight
            picPicture.Width = PicWidth

            ' Centres the box in the free area below pnlIcons: in the example above, with a 300
            ' high panel and a 50 high management bar, Top is pnlIcons.Height and Left is (400 -
            ' 333) / 2, which is 33.5 rounded on assignment.
            picPicture.Top = pnlIcons.Height + (pnlPicture.Height - picPicture.Height - pnlPictureManagement.Height) / 2
            picPicture.Left = (pnlPicture.Width - picPicture.Width) / 2

            UpdateLblZoom()
        Catch exc As NullReferenceException
        End Try
    End Sub
#End Region

#Region "Handle txtPath"
    ''' <summary>
    ''' On Enter the typed path is listed, the browser tab or the list tab is brought forward, and
    ''' the path is viewed.
    ''' </summary>
    Private Sub txtPath_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPath.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' When the user input is completed view the file/folder

            If txtPath.Text = "" Then
                ResetView()
                Exit Sub
            End If

            ' Add to the list if not present
            If lstFiles.FindStringExact(txtPath.Text) = -1 Then
                If (Not VerifyRegistration()) AndAlso (lstFiles.Items.Count >= 10) Then
                    ShowRegistrationMessage()
                    Exit Sub
                End If
                ' A typed path joins the list only once, compared with FindStringExact.
                lstFiles.Items.Add(txtPath.Text)
                CheckAllowFilesControl()
            End If

            If IO.Directory.Exists(txtPath.Text) Then
                ' The drive is the first two characters of the path, so C:\pics gives C:.
                drvDrives.Drive = Mid(txtPath.Text, 1, 2)
                dirDirs.Path = txtPath.Text
                tabFiles.SelectedTab = TabFB
            Else
                tabFiles.SelectedTab = TabDAD
            End If

            ' ViewFile reads txtPath itself.
            ViewFile()
        End If
    End Sub
#End Region

#Region "Handle drag and drop"
    ''' <summary>
    ''' Only file drops get the Copy effect; any other data keeps the default None, so that drop is
    ''' refused.
    ''' </summary>
    Private Sub Form1_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) _
             Handles MyBase.DragOver, lblError.DragOver, picPicture.DragOver, rtfText.DragOver
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub
    Private Sub Form1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) _
             Handles MyBase.DragDrop, lblError.DragDrop, picPicture.DragDrop, rtfText.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            Dim nFiles As Integer
            ' Every dropped path is added, duplicates included.
            Dim files() As String = e.Data.GetData(DataFormats.FileDrop)
            nFiles = files.Length
            tabFiles.SelectedTab = TabDAD
            ' Adds the files to the list
            If Not VerifyRegistration() Then 'If is not registered...
                If nFiles >= 10 Then
                    nFiles = 10
                    ShowRegistrationMessage()
                End If
            End If

            For i As Long = 0 To nFiles - 1
                lstFiles.Items.Add(files(i))
            Next

            ' If is selected only one file open the file in fileview
            If nFiles = 1 Then
                ' FindStringExact returns the first item equal to this path, which may be an
                ' earlier entry of the same file. Selecting it raises SelectedIndexChanged,
                ' which opens the file.
                lstFiles.SetSelected(lstFiles.FindStringExact(files(0)), True)
            Else
                ' If is a BIG "drop" from the explorer, show the files panel
                If nFiles > 1 Then ShowFiles(True)
            End If

            ' Enables the list controls now that the list has items.
            CheckAllowFilesControl()
        End If
    End Sub
#End Region

#Region "Managing form"
    ''' <summary>
    ''' Passes the opposite of the menu's current check, and AllTop sets the check to match.
    ''' </summary>
    Private Sub mnuFileTopmost_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFileTopmost.Click
        AllTop(Not mnuFileTopmost.Checked)
    End Sub
#End Region

#Region "Moving the pic"
    ''' <summary>
    ''' The grab point is stored relative to the box; Select moves the focus, which
    ''' picPicture_GotFocus passes on to cmbZoom.
    ''' </summary>
    Private Sub picPicture_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPicture.MouseDown
        picPicture.Select()
        ClickOnPic = True
        StartX = e.X
        StartY = e.Y
        picPicture.Cursor = New Cursor(Me.GetType(), "hand2.ico")
    End Sub
    Private Sub picPicture_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPicture.MouseUp
        ClickOnPic = False
        picPicture.Cursor = New Cursor(Me.GetType(), "hand.ico")
    End Sub
    ''' <summary>
    ''' e.X and e.Y are relative to the moving box, so adding their distance from the grab point
    ''' moves the box by the mouse's travel and keeps the grab point under the cursor.
    ''' </summary>
    Private Sub picPicture_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPicture.MouseMove
        If ClickOnPic Then
            picPicture.Top = picPicture.Top + (e.Y - StartY)
            picPicture.Left = picPicture.Left + (e.X - StartX)
        End If
    End Sub
#End Region

#Region "Zoom section"
    Private Sub mnuImageZoomIngr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImageZoomIngr.Click
        ' One step up the zoom list, which runs from 500% at index 0 down to 10%.
        If cmbZoom.SelectedIndex > 0 Then cmbZoom.SelectedIndex -= 1
        ' Setting SelectedIndex in code raises no SelectionChangeCommitted, so Zoom is called here
        ' directly.
        Zoom(ZoomPreparateLong(cmbZoom.Text))
    End Sub
    Private Sub mnuImageZoomRid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImageZoomRid.Click
        ' One step down the list; at 10%, the last entry, the index stays.
        If cmbZoom.SelectedIndex < cmbZoom.Items.Count - 1 Then cmbZoom.SelectedIndex += 1
        Zoom(ZoomPreparateLong(cmbZoom.Text))
    End Sub
    ''' <summary>
    ''' Resizes the box to factor percent of the image's own pixels and keeps its centre: 150 on a
    ''' 400 by 300 image gives 600 by 450, and a box 200 high at Top 50 moves to Top 50 - (450 -
    ''' 200) / 2 = -75.
    ''' </summary>
    Private Sub Zoom(ByVal factor As Long)
        If factor < 1 Or factor > 500 Or Not IsNumeric(factor) Then
            MsgBox("[TRANSL] Fattore non valido")
            Exit Sub
        End If

        If FileInViewType = ViewTypes.Image Then
            Dim CurTop As Long, CurLeft As Long, _
            CurHeight As Long, CurWidth As Long
            CurTop = picPicture.Top
            CurLeft = picPicture.Left
            CurHeight = picPicture.Height
            CurWidth = picPicture.Width
            picPicture.Visible = False
            DisableFit = True ' To avoid that the control is zoom again
            picPicture.Width = picPicture.Image.Width * (factor / 100)
            picPicture.Height = picPicture.Image.Height * (factor / 100)

            'Scenderà di tanto pixel tanto quanto aumento picPicture.Height (ovvero dimezzo la differenza)
            picPicture.Top = CurTop - (picPicture.Height - CurHeight) / 2
            picPicture.Left = CurLeft - (picPicture.Width - CurWidth) / 2
            UpdateLblZoom()
            picPicture.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Escape clears the current view.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ResetView()
            Exit Sub
        End If
    End Sub
#End Region

#Region "Files an drag and drop"
    ''' <summary>
    ''' True while the slideshow is switched on.
    ''' </summary>
    Private Function ScrollingFiles() As Boolean
        Return chkScroll.Checked
    End Function
    ''' <summary>
    ''' Stops any playing media, points the file browser at the item's folder, or at the item itself
    ''' when it is a folder, and views the item; any exception ends the handler silently, leaving
    ''' the item unviewed.
    ''' </summary>
    Private Sub lstFiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFiles.SelectedIndexChanged
        Try
            If wmpMain.CurrentState = AMovie.StateConstants.amvRunning Then
                wmpMain.Stop()
                wmpMain.FileName = ""
            End If
            Dim selected As String = lstFiles.SelectedItem.ToString
            ' If is a folder set the window to the entered folder
            If IO.Directory.Exists(selected) Then
                ' During the slideshow the tab is not switched.
                If Not ScrollingFiles() Then tabFiles.SelectedTab = TabFB
                drvDrives.Drive = Mid(selected, 1, 2)
                dirDirs.Path = selected
            ElseIf IO.File.Exists(selected) Then
                ' If is a file set the window to the file directory and selects the file
                Dim i As Long
                ' Finds the last separator. For "C:\pics\a.jpg" it sits at index 7, and
                ' Mid(selected, 1, 7) gives "C:\pics".
                For i = selected.Length - 1 To 1 Step -1
                    ' When no separator is found, the loop ends with i at 0 and Mid gives an empty
                    ' string.
                    If selected(i) = IO.Path.DirectorySeparatorChar Then Exit For
                Next
                selected = Mid(selected, 1, i)
                drvDrives.Drive = Mid(selected, 1, 2)
                dirDirs.Path = selected
            End If
            ' Visualizza il file
            txtPath.Text = lstFiles.SelectedItem.ToString
            ViewFile()
        Catch
        End Try
    End Sub
    Private Sub lstFiles_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstFiles.MouseUp
    End Sub
    Private Sub lstFiles_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstFiles.MouseDown
        ' A click below the last item sets SelectedIndex to -1, the no-item result of
        ' IndexFromPoint, which clears the selection.
        lstFiles.SelectedIndex = lstFiles.IndexFromPoint(e.X, e.Y)
    End Sub
    Private Sub lstFiles_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstFiles.KeyDown
        ' With Control held, the focus goes to the picture, and from there on to cmbZoom.
        If e.Control = True Then
            picPicture.Select()
            Exit Sub
        End If
        If (e.KeyCode = Keys.Delete) Then
            DeleteItem()
        End If
    End Sub
    ''' <summary>
    ''' Removes the selected item and selects the one above it: deleting index 3 selects 2, and
    ''' deleting index 0 selects the new first item if there is one; each new selection views that
    ''' item through SelectedIndexChanged, and only the index-0 branch can empty the list, so only
    ''' it rechecks the list controls.
    ''' </summary>
    Private Sub DeleteItem()
        Dim selIndex As Integer = lstFiles.SelectedIndex
        lstFiles.Items.Remove(lstFiles.SelectedItem)
        If selIndex <= 0 Then
            If lstFiles.Items.Count > 0 Then
                lstFiles.SetSelected(0, True)
            End If
            CheckAllowFilesControl()
            Exit Sub
        End If
        lstFiles.SelectedIndex = selIndex - 1
    End Sub
#End Region

#Region "Close"
    Private Sub picPicture_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPicture.GotFocus
        ' The picture box never keeps the focus; it goes straight to the zoom combo box.
        cmbZoom.Select()
    End Sub
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        CloseApplication()
    End Sub
    Private Sub CloseApplication()
        ' Ends the message loop, closing every open form.
        Application.Exit()
    End Sub
    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Not VerifyRegistration() Then
            ShowRegistrationMessage()
        End If
    End Sub
#End Region

#Region "Help Box"
    Private Sub mnuHelpGuide_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelpGuide.Click
        Try
            ' Joins the start-up folder and the help file name and collapses a doubled separator,
            ' so a folder that already ends in a separator still gives a single one; any failure
            ' shows the not-found message.
            Help.ShowHelp(Me, (Application.StartupPath & IO.Path.DirectorySeparatorChar & "sfx5help.chm").Replace(IO.Path.DirectorySeparatorChar & IO.Path.DirectorySeparatorChar, IO.Path.DirectorySeparatorChar))
        Catch ex As Exception
            MsgBox(ObtainStringLang("strHelpNotFound"), MsgBoxStyle.Critical)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Find and Find Next are enabled only for Text, RTF and ForcedText.
    ''' </summary>
    Private Sub mnuText_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuText.Popup
        Dim enableCondition As Boolean = _
            Not (FileInViewType = ViewTypes.NoneSelected Or _
                FileInViewType = ViewTypes.Image Or _
                FileInViewType = ViewTypes.Multimedia)
        mnuTextFind.Enabled = enableCondition
        mnuTextFindNext.Enabled = enableCondition
    End Sub
    Private Sub mnuHelpInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelpInfo.Click
        ShowAboutBox()
    End Sub
    ''' <summary>
    ''' A single About window is reused: when it is already open it is only brought forward.
    ''' </summary>
    Private Sub ShowAboutBox()
        If about.Visible Then
            about.Select()
            Exit Sub
        End If
        about.Show()
    End Sub
    ''' <summary>
    ''' Flip, rotate and zoom are enabled only while an Image is shown; the flip handlers call this
    ''' too before acting.
    ''' </summary>
    Private Sub mnuImage_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuImage.Popup
        Dim enableCondition As Boolean = _
             Not (FileInViewType = ViewTypes.NoneSelected Or _
                 FileInViewType = ViewTypes.Text Or _
                 FileInViewType = ViewTypes.RTF Or _
                 FileInViewType = ViewTypes.ForcedText Or _
                 FileInViewType = ViewTypes.Multimedia)
        mnuImageReflex.Enabled = enableCondition
        mnuImageRotate.Enabled = enableCondition
        mnuImageZoom.Enabled = enableCondition
    End Sub
    Private Sub mnuRegister_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRegister.Click
        If VerifyRegistration() Then
            MsgBox("Il programma stato registrato. Per rendere effettiva la registrazione, chiudere e riaprire " & AppName & ".", vbInformation)
        Else
            ' The register window is reused in the same way as the About box.
            If register.Visible Then
                register.Select()
                Exit Sub
            End If
            register.Show()
        End If
    End Sub
    ''' <summary>
    ''' The tooltip shows the full path of the item under the mouse, or the drop hint over empty
    ''' space; any exception is ignored.
    ''' </summary>
    Private Sub lstFiles_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstFiles.MouseMove
        Try
            If lstFiles.IndexFromPoint(e.X, e.Y) <> -1 Then
                tlpFiles.SetToolTip(lstFiles, lstFiles.Items.Item(lstFiles.IndexFromPoint(e.X, e.Y)).ToString)
            Else
                tlpFiles.SetToolTip(lstFiles, ObtainStringLang("strDropHere"))
            End If
        Catch
        End Try
    End Sub
#End Region

#Region "Manage check explore"
    ''' <summary>
    ''' Clears the type, the status bar and the icon list, and shows the hint that matches the
    ''' explore check box.
    ''' </summary>
    Private Sub ResetView()
        'Resets the view, i.e. no info
        FileInViewType = ViewTypes.NoneSelected
        ObtainFileProperties("")
        lstIcons.Clear()
        If chkExplore.Checked Then
            ShowMessage(ObtainStringLang("strDropHere"))
        Else
            ShowMessage(ObtainStringLang("strExplDis"))
        End If
    End Sub
    Private Sub chkExplore_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExplore.CheckedChanged
        'If the radio button of exploration is changed, reset the view
        ResetView()
        If Not chkExplore.Checked Then ShowMessage(ObtainStringLang("strExplDis"))
    End Sub
#End Region

#Region "Manage scroll"
    ''' <summary>
    ''' Swaps the selected item with the one above it and moves the selection along so it stays on
    ''' the same path; the new SelectedIndex views that path again.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        Dim sel As Integer, tmp1, tmp2 As Object
        sel = lstFiles.SelectedIndex
        If sel <= 0 Then Exit Sub
        tmp1 = lstFiles.SelectedItem
        tmp2 = lstFiles.Items.Item(sel - 1)
        lstFiles.Items.Item(sel) = tmp2
        lstFiles.Items.Item(sel - 1) = tmp1
        lstFiles.SelectedIndex = sel - 1
    End Sub
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        Dim sel As Integer, tmp1, tmp2 As Object
        sel = lstFiles.SelectedIndex
        ' Stops when nothing is selected (-1) or the last item is selected.
        If sel < 0 Or sel = lstFiles.Items.Count - 1 Then Exit Sub
        tmp1 = lstFiles.SelectedItem
        tmp2 = lstFiles.Items.Item(sel + 1)
        lstFiles.Items.Item(sel) = tmp2
        lstFiles.Items.Item(sel + 1) = tmp1
        lstFiles.SelectedIndex = sel + 1
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        DeleteItem()
    End Sub
    Private Sub chkScroll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkScroll.CheckedChanged
        ' Empty or non-positive text resets the delay to 2000 and unchecks the box; unchecking
        ' raises this handler again, which now finds 2000 valid and calls ActivateScroll(False),
        ' before the message box below appears.
        If txtScroll.Text.Length = 0 OrElse CInt(txtScroll.Text) <= 0 Then
            txtScroll.Text = 2000
            chkScroll.Checked = False
            MsgBox(ObtainStringLang("strMsgTime"), MsgBoxStyle.Exclamation)
        Else
            ActivateScroll(chkScroll.Checked)
        End If
    End Sub
    ''' <summary>
    ''' Locks every control that could change the list or the view while the slideshow runs, leaving
    ''' chkScroll as the way to stop it; the interval is the milliseconds in txtScroll, so 2000
    ''' moves on every two seconds.
    ''' </summary>
    Private Sub ActivateScroll(Optional ByVal Active As Boolean = True)
        mnuFile.Enabled = Not Active
        mnuView.Enabled = Not Active
        mnuImage.Enabled = Not Active
        mnuText.Enabled = Not Active
        mnuHelp.Enabled = Not Active
        lstFiles.Enabled = Not Active
        chkExplore.Enabled = Not Active
        btnUp.Enabled = Not Active
        btnDown.Enabled = Not Active
        btnDelete.Enabled = Not Active
        txtPath.Enabled = Not Active
        txtScroll.Enabled = Not Active
        TabFB.Enabled = Not Active
        drvDrives.Enabled = Not Active
        dirDirs.Enabled = Not Active
        fleFiles.Enabled = Not Active
        txtJolly.Enabled = Not Active
        tmrScroll.Interval = txtScroll.Text
        tmrScroll.Enabled = Active
    End Sub
    ''' <summary>
    ''' Advances one item per tick and wraps from the last item to the first; with nothing selected,
    ''' -1 becomes 0, and each change views the item through SelectedIndexChanged.
    ''' </summary>
    Private Sub tmrScroll_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrScroll.Tick
        'Handles scroll
        If lstFiles.Items.Count = 0 Then Exit Sub
        If lstFiles.SelectedIndex = lstFiles.Items.Count - 1 Then
            lstFiles.SelectedIndex = 0
        Else
            lstFiles.SelectedIndex += 1
        End If
    End Sub
    ''' <summary>
    ''' These controls are enabled only when the list has at least one item.
    ''' </summary>
    Private Sub CheckAllowFilesControl()
        'Checks and allows, if necessary, control of some objects controlling the scroll of the liste in lstFiles
        Dim HasFiles As Boolean = lstFiles.Items.Count > 0
        chkScroll.Enabled = HasFiles
        txtScroll.Enabled = HasFiles
        btnUp.Enabled = HasFiles
        btnDown.Enabled = HasFiles
        btnDelete.Enabled = HasFiles
    End Sub
#End Region

#Region "Mostra finestra sempre sopra"
    ''' <summary>
    ''' Keeps the About and register windows at the same TopMost setting as the main window.
    ''' </summary>
    Private Sub AllTop(ByVal YesTop As Boolean)
        Me.TopMost = YesTop
        mnuFileTopmost.Checked = YesTop
        about.TopMost = YesTop
        register.TopMost = YesTop
    End Sub
#End Region

    Private Sub Form1_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub Form1_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate

    End Sub

#Region "Multimedia"
    Private Sub wmpMain_Error(ByVal sender As Object, ByVal e As AxAMovie.DActiveMovieEvents2_ErrorEvent) Handles wmpMain.Error
        ' The media control could not play the file, so ViewFile runs its second passage and tries
        ' the file as text.
        ViewFile(ViewMode.RTFText, True)
    End Sub

    Private Sub wmpMain_StateChange(ByVal sender As Object, ByVal e As AxAMovie.DActiveMovieEvents2_StateChangeEvent) Handles wmpMain.StateChange
        ' The type becomes Multimedia only once playback actually runs; until then the earlier
        ' type stays.
        If e.newState = AMovie.StateConstants.amvRunning Then
            FileInViewType = ViewTypes.Multimedia
            DisplayFileProperties(FileInView)
            ShowControl(wmpMain)
        End If
    End Sub
#End Region

#Region "Handle FileBrowser"
    ''' <summary>
    ''' Points the folder list at the chosen drive; a failure, such as a drive not ready, shows the
    ''' drive in upper case with the not-ready text.
    ''' </summary>
    Private Sub drvDrives_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles drvDrives.SelectedIndexChanged
        ' Change the drive in FileBrowser
        Try
            dirDirs.Path = drvDrives.Text
        Catch
            MsgBox("Drive " & drvDrives.Drive.ToUpper & " " & ObtainStringLang("strDriveNotReady"), MsgBoxStyle.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Keeps txtPath and the file list on the chosen folder and clears the file view.
    ''' </summary>
    Private Sub dirDirs_Change(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dirDirs.Change
        ' When the directory in Filebrowser is changed
        Try
            txtPath.Text = dirDirs.Path
            fleFiles.Path = dirDirs.Path
            ResetView()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' The text is the file list's filter pattern, such as *.jpg.
    ''' </summary>
    Private Sub txtJolly_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtJolly.TextChanged
        'Set up the extensions to show in the directory
        fleFiles.Pattern = txtJolly.Text
    End Sub
    ''' <summary>
    ''' Adds a separator only when the folder path lacks a trailing one: C:\ gives C:\a.txt and
    ''' C:\pics gives C:\pics\a.txt.
    ''' </summary>
    Private Sub fleFiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fleFiles.SelectedIndexChanged
        ' If a file is selected in the directory then try to open it
        If Mid(dirDirs.Path, Len(dirDirs.Path), 1) = IO.Path.DirectorySeparatorChar Then
            txtPath.Text = dirDirs.Path & fleFiles.FileName
        Else
            txtPath.Text = dirDirs.Path & IO.Path.DirectorySeparatorChar & fleFiles.FileName
        End If
        ViewFile()
    End Sub
#End Region

#Region "Multilingual"
    ''' <summary>
    ''' Names the child element of lang that holds the current language's strings; it is Shared so
    ''' that ObtainPreferredUICulture can return it.
    ''' </summary>
    Private Shared PreferredLang As String
    Private Doc As New XmlDocument
    Private Nav As XPathNavigator
    Private [Iterator] As XPathNodeIterator
    Private Shared XMLFilePath As String = "lang.xml"
    ''' <summary>
    ''' Reads UILanguage from the HKEY_CURRENT_USER key; a missing key makes OpenSubKey return
    ''' Nothing, and that failure, or a missing value, falls back to en.
    ''' </summary>
    Private Sub ReadUICultureRegistryKey()
        ' Read the registry
        Try

            ' Legge dalla registry il key del preferred lang
            Dim regUILanguage As RegistryKey = Registry.CurrentUser
            regUILanguage = regUILanguage.OpenSubKey(regPath)
            Dim ObjResult As Object = regUILanguage.GetValue("UILanguage")
            'Have to convert the value to string
            PreferredLang = ObjResult.ToString
        Catch
            PreferredLang = "en"
        End Try
    End Sub
    Private Sub cmbLang_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLang.SelectionChangeCommitted
        ' Copy the language selected 
        PreferredLang = cmbLang.SelectedValue
        ChangeUISettings()
    End Sub
    ''' <summary>
    ''' Stores the choice, then relabels the controls, then redraws the hint in the new language.
    ''' </summary>
    Private Sub ChangeUISettings()
        ' Called when the langauge is changed
        PreferredLang = cmbLang.Text.Trim
        WriteUICultureRegistryKey()
        ApplyLanguage() ' Changes the language
        ResetView() ' Shows the default message in the new language
    End Sub
    ''' <summary>
    ''' Stores PreferredLang as UILanguage through regAccess, the value ReadUICultureRegistryKey
    ''' reads at the next start.
    ''' </summary>
    Private Sub WriteUICultureRegistryKey()
        ' Update the registry
        If Registry.CurrentUser.GetValue(regPath) = Nothing Then
            regAccess = Registry.CurrentUser.CreateSubKey(regPath)
        End If
        regAccess.SetValue("UILanguage", PreferredLang)
    End Sub
    Public Shared Function ObtainPreferredUICulture() As String
        ' Returns the current language
        Return PreferredLang
    End Function
    ''' <summary>
    ''' With PreferredLang en and the key strFolder the path is lang/en/strFolder, and the string
    ''' value of the first matching node is returned; each key used must exist under the current
    ''' language.
    ''' </summary>
    Private Function ObtainStringLang(ByVal StringToTranslate As String) As String
        ' Get a string from the resource file depending on the current language
        Iterator = Nav.Select("lang/" & PreferredLang & "/" & StringToTranslate)
        Iterator.MoveNext()
        Return Iterator.Current.Value
    End Function
    ''' <summary>
    ''' Reads the language count from lang/langnum, so 2 gives entries from lang/type/t0 and
    ''' lang/type/t1; the chosen entry's text becomes the XPath segment, so each entry must match a
    ''' child element name of lang.
    ''' </summary>
    Private Function CompileComboLang()
        Dim LangNum As Long
        Iterator = Nav.Select("lang/langnum")
        Iterator.MoveNext()
        For LangNum = 0 To CLng(Iterator.Current.Value) - 1
            Iterator = Nav.Select("lang/type/t" & LangNum)
            Iterator.MoveNext()
            cmbLang.Items.Add(Iterator.Current.Value)
        Next
        cmbLang.Text = PreferredLang
    End Function
    ''' <summary>
    ''' Sets each caption and tooltip from lang/&lt;language&gt;/&lt;key&gt;; each key must exist
    ''' under the chosen language element.
    ''' </summary>
    Private Function ApplyLanguage()
        Iterator = Nav.Select("lang/" & PreferredLang & "/StatusBarPanel1ToolTipText")
        Iterator.MoveNext()
        StatusBarPanel1.ToolTipText = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/StatusBarPanel2ToolTipText")
        Iterator.MoveNext()
        StatusBarPanel2.ToolTipText = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/StatusBarPanel3ToolTipText")
        Iterator.MoveNext()
        StatusBarPanel3.ToolTipText = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/StatusBarPanel4ToolTipText")
        Iterator.MoveNext()
        StatusBarPanel4.ToolTipText = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/StatusBarPanel5ToolTipText")
        Iterator.MoveNext()
        StatusBarPanel5.ToolTipText = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/StatusBarPanel6ToolTipText")
        Iterator.MoveNext()
        StatusBarPanel6.ToolTipText = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/mnuFileText")
        Iterator.MoveNext()
        mnuFile.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/mnuFileApriText")
        Iterator.MoveNext()
        mnuFileApri.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/mnuFileTopmostText")
        Iterator.MoveNext()
        mnuFileTopmost.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/mnuExitText")
        Iterator.MoveNext()
        mnuExit.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/mnuViewText")
        Iterator.MoveNext()
        mnuView.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/mnuViewAutoText")
        Iterator.MoveNext()
        mnuViewAuto.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/mnuViewTextText")
        Iterator.MoveNext()
        mnuViewText.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/mnuImageText")
        Iterator.MoveNext()
        mnuImage.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/mnuImageReflexText")
        Iterator.MoveNext()
        mnuImageReflex.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/mnuImageReflexVertText")
        Iterator.MoveNext()
        mnuImageReflexVert.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/mnuImageReflexOrizzText")
        Iterator.MoveNext()
        mnuImageReflexOrizz.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/mnuImageRotateText")
        Iterator.MoveNext()
        mnuImageRotate.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/mnuImageRotate270Text")
        Iterator.MoveNext()
        mnuImageRotate270.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/mnuImageRotate90Text")
        Iterator.MoveNext()
        mnuImageRotate90.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/mnuImageZoom")
        Iterator.MoveNext()
        mnuImageZoom.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/mnuTextText")
        Iterator.MoveNext()
        mnuText.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/mnuTextFindText")
        Iterator.MoveNext()
        mnuTextFind.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/mnuTextFindNextText")
        Iterator.MoveNext()
        mnuTextFindNext.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/mnuHelpText")
        Iterator.MoveNext()
        mnuHelp.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/mnuHelpGuideText")
        Iterator.MoveNext()
        mnuHelpGuide.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/mnuHelpInfoText")
        Iterator.MoveNext()
        mnuHelpInfo.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/lblPathText")
        Iterator.MoveNext()
        lblPath.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/lstFilesToolTip1")
        Iterator.MoveNext()
        tlpFiles.SetToolTip(lstFiles, Iterator.Current.Value)
        Iterator = Nav.Select("lang/" & PreferredLang & "/chkExploreText")
        Iterator.MoveNext()
        chkExplore.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/chkExploreToolTip")
        Iterator.MoveNext()
        tlpFiles.SetToolTip(chkExplore, Iterator.Current.Value)
        Iterator = Nav.Select("lang/" & PreferredLang & "/txtScrollToolTip")
        Iterator.MoveNext()
        tlpFiles.SetToolTip(txtScroll, Iterator.Current.Value)
        Iterator = Nav.Select("lang/" & PreferredLang & "/chkScrollText")
        Iterator.MoveNext()
        chkScroll.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/chkScrollToolTip1")
        Iterator.MoveNext()
        tlpFiles.SetToolTip(chkScroll, Iterator.Current.Value)
        Iterator = Nav.Select("lang/" & PreferredLang & "/btnDeleteText")
        Iterator.MoveNext()
        btnDelete.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/btnDeleteToolTip1")
        Iterator.MoveNext()
        tlpFiles.SetToolTip(btnDelete, Iterator.Current.Value)
        Iterator = Nav.Select("lang/" & PreferredLang & "/btnDownText")
        Iterator.MoveNext()
        btnDown.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/btnDownToolTip1")
        Iterator.MoveNext()
        tlpFiles.SetToolTip(btnDown, Iterator.Current.Value)
        Iterator = Nav.Select("lang/" & PreferredLang & "/btnUpText")
        Iterator.MoveNext()
        btnUp.Text = Iterator.Current.Value
        Iterator = Nav.Select("lang/" & PreferredLang & "/btnUpToolTip1")
        Iterator.MoveNext()
        tlpFiles.SetToolTip(btnUp, Iterator.Current.Value)
    End Function
#End Region

#Region "Rotation of Image"
    ''' <summary>
    ''' Slider value at the last turn; rotation compares against it to choose the direction.
    ''' </summary>
    Private OldtbRotateValue As Long

    ''' <summary>
    ''' Swaps the box's width and height before turning, so the box keeps the turned picture's
    ''' shape; a higher slider value turns by 90 degrees, a lower one by 270, and an equal one does
    ''' nothing.
    ''' </summary>
    Private Sub tbRotate_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbRotate.Scroll
        'If the tbValue is lower than the old tbValue, the picture shall be rotated to the left, otherwice to the right

        If tbRotate.Value > OldtbRotateValue Then
            Dim OldPicHeight As Integer = picPicture.Height
            picPicture.Height = picPicture.Width
            picPicture.Width = OldPicHeight
            CloneShownPicture()
            picPicture.Image.RotateFlip(RotateFlipType.Rotate90FlipNone)
            picPicture.Refresh()
        Else
            If tbRotate.Value < OldtbRotateValue Then
                Dim OldPicHeight As Integer = picPicture.Height
                picPicture.Height = picPicture.Width
                picPicture.Width = OldPicHeight
                CloneShownPicture()
                picPicture.Image.RotateFlip(RotateFlipType.Rotate270FlipNone)
                picPicture.Refresh()
            End If
        End If
        OldtbRotateValue = tbRotate.Value
    End Sub
#End Region

#Region "Zoom ComboBox"
    Private Sub cmbZoom_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbZoom.SelectionChangeCommitted
        ' The argument is not used: ZoomPreparateLong reads the combo box's text.
        Zoom(ZoomPreparateLong(cmbZoom.SelectedValue))
    End Sub
    ''' <summary>
    ''' Reads the trimmed combo text whatever is passed: 150 is returned as it is, 150% loses its
    ''' last character and gives 150, and anything else returns 0, which Zoom rejects as out of
    ''' range.
    ''' </summary>
    Private Function ZoomPreparateLong(ByVal StringZoomFactor As String) As Long
        StringZoomFactor = cmbZoom.Text.Trim
        If IsNumeric(StringZoomFactor) Then
            Return CLng(StringZoomFactor)
        Else
            If StringZoomFactor.Substring(Len(StringZoomFactor) - 1, 1) = "%" Then
                Return CLng(StringZoomFactor.Remove(Len(StringZoomFactor) - 1, 1))
            End If
        End If
    End Function
    Private Sub UpdateLblZoom()
        lblZoom.Text = "Zoom: "
    End Sub
#End Region

#Region "Icons"
    ''' <summary>
    ''' The first call, with index -1, gives the number of icons in the file; each icon index is
    ''' then fetched, and its small icon is listed under a running number whenever the large handle
    ''' came back set.
    ''' </summary>
    Private Sub ViewIcons()
        lstIcons.Clear()
        lstIcons.View = View.SmallIcon
        lstImgIcons.Images.Clear()
        Dim iReaded As Integer
        Dim iconLarge As IntPtr = Nothing
        Dim iconSmall As IntPtr = Nothing
        iReaded = ExtractIconEx(FileInView, -1, iconLarge, iconSmall, -1)
        If iReaded > 0 Then
            Dim Counter As Integer = 0
            For i As Integer = 0 To iReaded - 1
                ExtractIconEx(FileInView, i, iconLarge, iconSmall, 1)
                If Not iconLarge.Equals(IntPtr.Zero) Then
                    Dim ic As Icon = Icon.FromHandle(iconSmall)
                    lstImgIcons.Images.Add(ic)
                    lstIcons.Items.Add(CStr(Counter), Counter)
                    Counter += 1
                End If
            Next
        End If
    End Sub
#End Region

#Region "Loading ball"
    ''' <summary>
    ''' Direction flags of the loading ball: BallR moves it right, BallDown moves it down.
    ''' </summary>
    Private BallDown, BallR As Boolean

    ''' <summary>
    ''' The ball shows only during the opening and invalid-path messages, and moves 5 pixels per
    ''' tick on each axis, turning back at the edges of the loading panel and the status bar.
    ''' </summary>
    Private Sub tmrLoadingBall_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrLoadingBall.Tick
        picBall.Visible = lblError.Text = ObtainStringLang("strOpening") Or lblError.Text = ObtainStringLang("strDl")
        If picBall.Left <= 0 Or BallR Then BallR = True : picBall.Left += 5
        If picBall.Left > (StatusBarPanelLoading.Width - picBall.Width) Or Not BallR Then BallR = False : picBall.Left -= 5
        If picBall.Top <= sbStatusBar.Top Or BallDown Then BallDown = True : picBall.Top += 5
        If picBall.Top > ((sbStatusBar.Height - picBall.Height) + sbStatusBar.Top) Or Not BallDown Then BallDown = False : picBall.Top -= 5
    End Sub
#End Region

#Region "Gestisci mostra lista file"
    Private Sub chkShowFiles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowFiles.CheckedChanged
        If chkShowFiles.CheckState = CheckState.Checked Then
            ShowFiles(True)
        Else
            ShowFiles(False)
        End If
    End Sub
    ''' <summary>
    ''' Hides the panel by undocking it and moving it above the form's top edge; setting
    ''' chkShowFiles raises its handler, which calls back here with the same value and changes
    ''' nothing further.
    ''' </summary>
    Private Sub ShowFiles(ByVal Show As Boolean)
        If Show Then
            pnlFiles.Dock = DockStyle.Left
            chkShowFiles.CheckState = CheckState.Checked
        Else
            pnlFiles.Dock = DockStyle.None
            chkShowFiles.CheckState = CheckState.Unchecked
        End If
        If Not Show Then
            pnlFiles.Top = -pnlFiles.Height - 100
        Else
            pnlFiles.Top = pnlRight.Top
        End If
        Splitter1.Visible = Show
    End Sub

#End Region

    ''' <summary>
    ''' The form fades to 30% when another window is activated and returns to full opacity when it
    ''' is activated again.
    ''' </summary>
    Private Sub FadeOut(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        Opacity = 0.3
    End Sub

    Private Sub FadeIn(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Opacity = 1
    End Sub
End Class
