Imports System
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Runtime.InteropServices
''' <summary>
''' Runs the user32 AnimateWindow on the form's load, visibility changes and closing. Method and
''' direction are OR'ed straight into the flags, so their enum values must be the native flag bits.
''' </summary>
Public NotInheritable Class FormAnimator

    Private Const AW_HIDE As Integer = &H10000
    Private Const AW_ACTIVATE As Integer = &H20000
    ''' <summary>
    ''' In milliseconds. It is used whenever no duration is passed in.
    ''' </summary>
    Private Const DEFAULT_DURATION As Integer = 250

    ' The form to animate
    Private WithEvents _form As Form
    Private _method As AnimationMethod
    Private _direction As AnimationDirection
    Private _duration As Integer

    <DllImport("user32")> _
    Private Shared Function AnimateWindow( ByVal hWnd As IntPtr, ByVal dwTime As Integer, ByVal dwFlags As Integer ) As Boolean
    End Function

    ''' <summary>
    ''' The animation method used to show and hide the form.
    ''' </summary>
    Public Property Method() As AnimationMethod
        Get
            Return _method
        End Get
        Set( ByVal value As AnimationMethod )
            _method = value
        End Set
    End Property

    ''' <summary>
    ''' The direction in which to animate the form.
    ''' </summary>
    Public Property Direction() As AnimationDirection
        Get
            Return _direction
        End Get
        Set( ByVal value As AnimationDirection )
            _direction = value
        End Set
    End Property

    ''' <summary>
    ''' The length of time to spend animating.
    ''' </summary>
    Public Property Duration() As Integer
        Get
            Return _duration
        End Get
        Set( ByVal value As Integer )
            _duration = value
        End Set
    End Property

    ''' <summary>
    ''' The form to animate.
    ''' </summary>
    Public ReadOnly Property Form() As Form
        Get
            Return _form
        End Get
    End Property

    ''' <summary>
    ''' Creates a <c>FormAnimator</c> that animates the specified form.
    ''' </summary>
    ''' <param name="form">The form to animate.</param>
    Public Sub New( ByVal form As Form )

        _form = form
        _duration = DEFAULT_DURATION

    End Sub

    ''' <summary>
    ''' Creates a <c>FormAnimator</c> that animates the specified form.
    ''' </summary>
    ''' <param name="form">The form to animate.</param>
    ''' <param name="method">The animation method to use.</param>
    ''' <param name="duration">The length of time to spend animating.</param>
    Public Sub New( ByVal form As Form, ByVal method As AnimationMethod, ByVal duration As Integer )
        
        ' Chaining first sets the form and the default duration, and the values below then
        ' override them.
        Me.New( form )

        _method = method
        _duration = duration

    End Sub

    ''' <summary>
    ''' Creates a <c>FormAnimator</c> that animates the specified form.
    ''' </summary>
    ''' <param name="form">The form to animate.</param>
    ''' <param name="method">The animation method to use.</param>
    ''' <param name="direction">The direction of animation.</param>
    ''' <param name="duration">The length of time to spend animating.</param>
    Public Sub New( _
        ByVal form As Form, _
        ByVal method As AnimationMethod, _
        ByVal direction As AnimationDirection, _
        ByVal duration As Integer )

        Me.New( form, method, duration )

        _direction = direction

    End Sub

    ' ------------------------------------------------------------------------
    Private Sub Form_Load( ByVal sender As Object, ByVal e As EventArgs ) Handles _form.Load

        ' Only animate if this is not an MDI child form or we are not using 
        ' AnimationMethod.Blend. The reason we dont support 
        ' AnimationMethod.Blend is because it requires the use of a 
        ' WS_EX_LAYERED window style, which is not supported for child windows
        ' until Window 8.

        If ( ( _form.MdiParent Is Nothing ) OrElse ( _method <> AnimationMethod.Blend ) ) Then

            ' Shows the form with animation. Blend is skipped for MDI children for the reason
            ' above.
            AnimateWindow( _form.Handle, _duration, AW_ACTIVATE Or _method Or _direction )

        End If

    End Sub

    ' ------------------------------------------------------------------------
    Private Sub Form_VisibleChanged( ByVal sender As Object, ByVal e As EventArgs ) Handles _form.VisibleChanged

        ' For MDI children no visibility animation runs at all, whatever the method. This is
        ' stricter than load and closing.
        If ( _form.MdiParent Is Nothing ) Then

            Dim flags As Integer = _method Or _direction

            If ( _form.Visible ) Then
                ' The new visibility decides whether the form animates in or out.
                flags = flags Or AW_ACTIVATE
            Else
                flags = flags Or AW_HIDE
            End If

            AnimateWindow( _form.Handle, _duration, flags )

        End If

    End Sub

    ' ------------------------------------------------------------------------
    Private Sub Form_Closing( ByVal sender As Object, ByVal e As CancelEventArgs ) Handles _form.Closing

        ' If a handler that ran earlier cancelled the close, the form stays open, so no hide
        ' animation is played.
        If ( Not e.Cancel ) Then

            ' Only animate if this is not an MDI child form or we are not using 
            ' AnimationMethod.Blend. The reason we dont support 
            ' AnimationMethod.Blend is because it requires the use of a 
            ' WS_EX_LAYERED window style, which is not supported for child 
            ' windows until Window 8.

            If ( ( _form.MdiParent Is Nothing ) OrElse ( _method <> AnimationMethod.Blend ) ) Then

                AnimateWindow( _form.Handle, _duration, AW_HIDE Or _method Or _direction )

            End If

        End If

    End Sub

    ''' <summary>
    ''' Directions can be combined, for example Right Or Down = &amp;H5 for a diagonal. They have no
    ''' effect with Centre or Blend.
    ''' </summary>
    <Flags()> _
    Public Enum AnimationDirection
        Right = &H1
        Left = &H2
        Down = &H4
        Up = &H8
    End Enum

    Public Enum AnimationMethod
        ''' <summary>
        ''' Roll adds no flag bit, so it is the method used when none is set.
        ''' </summary>
        Roll = &H0
        Centre = &H10
        Slide = &H40000
        Blend = &H80000
    End Enum

End Class
