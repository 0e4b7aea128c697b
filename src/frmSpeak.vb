' Reads text aloud from one of two web browser panes on frmReader through a speech voice, using
' the clipboard to pull the text out. Each Speak call first stops any current speech and copies
' the pane's current selection. If that yields nothing, it selects and copies the whole pane
' instead. The speakdesc and speakpres flags choose the pane; the constructors, Speak(Boolean) and
' the pane combo box set them. Trackbar changes go both to the voice and to rateofspeak and
' speakvolume, which the constructors read, so a new instance starts with the last settings.
Imports System.IO
Imports SpeechLib

Public Class frmSpeak
    Private speaker As SpVoice
    Public readfile As System.IO.TextReader
    Dim ctr As Integer
    Dim curline As Integer = 0
    Dim fpause As Boolean = False
    Dim str As String()
    Dim isplay As Boolean = False
    Dim speakpres As Boolean = False
    Dim speakdesc As Boolean = False
    Dim loadendflag As Boolean = False

    Private Animator As FormAnimator

    Private currentForegroundWindow As IntPtr

    <System.Runtime.InteropServices.DllImport("user32", EntryPoint:="GetForegroundWindow")> _
    Private Shared Function GetForegroundWindow() As IntPtr
    End Function

    <System.Runtime.InteropServices.DllImport("user32", EntryPoint:="SetForegroundWindow")> _
    Private Shared Function SetForegroundWindow(ByVal hWnd As IntPtr) As Boolean
    End Function

    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        closeit()
    End Sub

    Private Sub frmSpeak_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub
    Private Sub frmSpeak_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        initpositions()
        'After form loads the controls are set on the screen based on user resolution
        CheckForIllegalCrossThreadCalls = False
        fpause = False
        ' The combo handler ignores text changes until this flag is set, so the Text assignments
        ' made in the constructors do not change the pane flags.
        loadendflag = True
    End Sub

    Public Sub New()

        MyBase.New()
        InitializeComponent()
        Clipboard.Clear()
        speaker = New SpVoice
        speaker.Rate = rateofspeak
        tbRate.Value = rateofspeak
        speaker.Volume = speakvolume
        tbVolume.Value = speakvolume
        Animator = New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, 300)
        cmbPaneselect.Text = cmbPaneselect.Items.Item(0)
        speakdesc = True
    End Sub
    ''' <summary>
    ''' An x of 0 selects the presentation pane (combo item 1), and any other value selects the
    ''' detailed pane (item 0). Speech starts at once, before Load has run.
    ''' </summary>
    Public Sub New(ByVal x As Integer)
        MyBase.New()
        InitializeComponent()
        Clipboard.Clear()
        speaker = New SpVoice
        speaker.Rate = rateofspeak
        tbRate.Value = rateofspeak
        speaker.Volume = speakvolume
        tbVolume.Value = speakvolume
        Animator = New FormAnimator(Me, FormAnimator.AnimationMethod.Slide, FormAnimator.AnimationDirection.Down, 300)
        If (x = 0) Then
            speakpres = True
            cmbPaneselect.Text = cmbPaneselect.Items.Item(1)
        Else
            speakdesc = True
            cmbPaneselect.Text = cmbPaneselect.Items.Item(0)
        End If
        Speak()
    End Sub
    Private Sub initpositions()
        Dim w As Integer = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
        Dim h As Integer = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height
        ' The size is a fraction of the primary screen, so a 1920x1080 screen gives a 768 by 162
        ' form in the top-left corner.
        Me.Height = 0.15 * h
        Me.Width = 0.4 * w
        Me.Top = 0
        Me.Left = 0
        tbRate.Width = 0.15 * w
        tbVolume.Width = 0.15 * w
    End Sub
    Public Sub Speak()
        ' Speaking an empty string with the purge flag discards queued and current speech before
        ' new text is queued.
        speaker.Speak("", SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
        ' Clearing first means a Copy with no selection leaves the clipboard empty, which triggers
        ' the whole-pane fallback below.
        Clipboard.Clear()
        If speakdesc Then
            frmReader.wbDesc.Document.ExecCommand("Copy", False, 0)
        ElseIf speakpres Then
            frmReader.wbPres.Document.ExecCommand("Copy", False, 0)
        End If

        Dim str As String = Clipboard.GetText()
        If str = "" Then
            If speakdesc = True Then
                frmReader.wbDesc.Document.ExecCommand("SelectAll", False, 0)
                frmReader.wbDesc.Document.ExecCommand("Copy", False, 0)
                str = Clipboard.GetText()

            ElseIf speakdesc = False Then

                frmReader.wbPres.Document.ExecCommand("SelectAll", False, 0)
                frmReader.wbPres.Document.ExecCommand("Copy", False, 0)
                str = Clipboard.GetText()
            End If
        End If
        ' Asynchronous speech returns at once, so the form stays responsive and Stop can purge the
        ' speech.
        speaker.Speak(str, SpeechVoiceSpeakFlags.SVSFlagsAsync)
    End Sub
    ''' <summary>
    ''' True selects the detailed pane and False the presentation pane. The combo is updated to
    ''' match, and after load its handler sets the same flags again.
    ''' </summary>
    Public Sub Speak(ByVal parabool As Boolean)
        speaker.Speak("", SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
        Clipboard.Clear()
        If parabool Then
            speakdesc = True
            speakpres = False
            cmbPaneselect.Text = cmbPaneselect.Items.Item(0)
            frmReader.wbDesc.Document.ExecCommand("Copy", False, 0)

        Else
            speakdesc = False
            speakpres = True
            cmbPaneselect.Text = cmbPaneselect.Items.Item(1)
            frmReader.wbPres.Document.ExecCommand("Copy", False, 0)
        End If
        Dim str As String = Clipboard.GetText()
        If str = "" Then
            If speakdesc = True Then
                frmReader.wbDesc.Document.ExecCommand("SelectAll", False, 0)
                frmReader.wbDesc.Document.ExecCommand("Copy", False, 0)
                str = Clipboard.GetText()

            ElseIf speakdesc = False Then
                frmReader.wbPres.Document.ExecCommand("SelectAll", False, 0)
                frmReader.wbPres.Document.ExecCommand("Copy", False, 0)
                str = Clipboard.GetText()
            End If
        End If
        speaker.Speak(str, SpeechVoiceSpeakFlags.SVSFlagsAsync)
    End Sub
    Private Sub Stopspeak()
        speaker.Speak("", SpeechVoiceSpeakFlags.SVSFPurgeBeforeSpeak)
        ' Also clears the clipboard, so text copied for speaking does not stay there after
        ' stopping.
        Clipboard.Clear()
    End Sub
    Private Sub RefreshVal()
    End Sub

    Public Sub closeit()
        ' Speech is purged before Close so it does not keep playing after the form is gone.
        Animator.Direction = FormAnimator.AnimationDirection.Up
        Stopspeak()
        Me.Close()
    End Sub

    Private Sub Getsetting()
    End Sub

    Private Sub cmdSpeak_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSpeak.Click
        Speak()
    End Sub

    Private Sub cmdStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdStop.Click
        Stopspeak()
    End Sub

    Private Sub tbRate_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbRate.Scroll
        speaker.Rate = tbRate.Value
        ' The value is written back to rateofspeak so the next form created starts at this rate.
        rateofspeak = tbRate.Value
    End Sub

    Private Sub tbVolume_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbVolume.Scroll
        speaker.Volume = tbVolume.Value
        speakvolume = tbVolume.Value
    End Sub

    Private Sub cmbPaneselect_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPaneselect.TextChanged
        If loadendflag Then
            ' Any text other than "Detailed View" selects the presentation pane.
            If cmbPaneselect.Text = "Detailed View" Then
                speakdesc = True
                speakpres = False
            Else
                speakpres = True
                speakdesc = False
            End If
        End If
    End Sub

    Private Sub cmbPaneselect_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPaneselect.TextUpdate

    End Sub
End Class
