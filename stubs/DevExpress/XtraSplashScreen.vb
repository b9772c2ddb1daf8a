' Stand-in for DevExpress WinForms 15.1 (DevExpress.XtraSplashScreen.SplashScreenManager and
' DevExpress.XtraWaitForm.WaitForm): shows a wait form over its parent while work runs and closes it.
' The wait form is shown on the UI thread and repainted when its description changes.
Imports System.ComponentModel

Namespace DevExpress.XtraWaitForm

    ''' <summary>A small form with a caption and a description line; the base of a program's wait form.</summary>
    Public Class WaitForm
        Inherits Form

        Private ReadOnly _caption As New Label()
        Private ReadOnly _description As New Label()

        Public Sub New()
            FormBorderStyle = FormBorderStyle.FixedSingle
            ControlBox = False
            ShowInTaskbar = False
            StartPosition = FormStartPosition.Manual
            Size = New Size(260, 80)
            _caption.Dock = DockStyle.Top
            _caption.Height = 26
            _caption.Font = New Font(Font, FontStyle.Bold)
            _caption.TextAlign = ContentAlignment.MiddleCenter
            _caption.Text = "Please Wait"
            _description.Dock = DockStyle.Fill
            _description.TextAlign = ContentAlignment.MiddleCenter
            _description.Text = "Loading ..."
            Controls.Add(_description)
            Controls.Add(_caption)
        End Sub

        Public Overridable Sub SetCaption(caption As String)
            _caption.Text = caption
            _caption.Refresh()
        End Sub

        Public Overridable Sub SetDescription(description As String)
            _description.Text = description
            _description.Refresh()
        End Sub

        Public Overridable Sub ProcessCommand(cmd As [Enum], arg As Object)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraSplashScreen

    ''' <summary>Shows and closes one wait (splash) form at a time.</summary>
    Public Class SplashScreenManager
        Inherits Component

        Private Shared _default As SplashScreenManager
        Private ReadOnly _parent As Form
        Private ReadOnly _formType As Type
        Private _form As Form

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Both fade flags are ignored here, so the form appears and vanishes at once; in
        ''' DevExpress they turn on fade-in and fade-out animation.
        ''' </summary>
        Public Sub New(parentForm As Form, splashFormType As Type, useFadeIn As Boolean, useFadeOut As Boolean)
            _parent = parentForm
            _formType = splashFormType
        End Sub

        ''' <summary>The manager of the form now shown (Nothing when none is shown).</summary>
        Public Shared ReadOnly Property [Default] As SplashScreenManager
            Get
                Return _default
            End Get
        End Property

        Public Shared ReadOnly Property IsSplashFormVisible As Boolean
            Get
                Return _default IsNot Nothing AndAlso _default._form IsNot Nothing AndAlso Not _default._form.IsDisposed AndAlso _default._form.Visible
            End Get
        End Property

        ''' <summary>
        ''' Nothing in this stub reads ClosingDelay, so closing is never delayed, unlike DevExpress,
        ''' where it sets a wait in milliseconds before the form closes.
        ''' </summary>
        Public Property ClosingDelay As Integer

        Public ReadOnly Property IsSplashFormVisibleNow As Boolean
            Get
                Return _form IsNot Nothing AndAlso Not _form.IsDisposed AndAlso _form.Visible
            End Get
        End Property

        Public Shared Sub ShowForm(splashFormType As Type)
            ShowForm(Nothing, splashFormType, True, True, True)
        End Sub

        Public Shared Sub ShowForm(parentForm As Form, splashFormType As Type, useFadeIn As Boolean, useFadeOut As Boolean, throwExceptionIfAlreadyOpened As Boolean)
            If IsSplashFormVisible Then
                If throwExceptionIfAlreadyOpened Then Throw New InvalidOperationException("Splash Form has already been opened.")
                Return
            End If
            Dim m As New SplashScreenManager(parentForm, splashFormType, useFadeIn, useFadeOut)
            m.Show()
        End Sub

        Public Shared Sub CloseForm()
            CloseForm(True)
        End Sub

        Public Shared Sub CloseForm(throwExceptionIfAlreadyClosed As Boolean)
            If Not IsSplashFormVisible Then
                If throwExceptionIfAlreadyClosed Then Throw New InvalidOperationException("Splash Form has already been closed.")
                _default = Nothing
                Return
            End If
            _default.Hide()
        End Sub

        Public Sub ShowWaitForm()
            If IsSplashFormVisibleNow Then Throw New InvalidOperationException("Splash Form has already been opened.")
            Show()
        End Sub

        Public Sub CloseWaitForm()
            If Not IsSplashFormVisibleNow Then Throw New InvalidOperationException("Splash Form has already been closed.")
            Hide()
        End Sub

        Public Sub SetWaitFormDescription(description As String)
            Dim wf = TryCast(_form, DevExpress.XtraWaitForm.WaitForm)
            If wf IsNot Nothing Then wf.SetDescription(description)
        End Sub

        Public Sub SetWaitFormCaption(caption As String)
            Dim wf = TryCast(_form, DevExpress.XtraWaitForm.WaitForm)
            If wf IsNot Nothing Then wf.SetCaption(caption)
        End Sub

        Private Sub Show()
            Dim t As Type = If(_formType, GetType(DevExpress.XtraWaitForm.WaitForm))
            _form = DirectCast(Activator.CreateInstance(t), Form)
            _form.StartPosition = FormStartPosition.Manual
            _form.TopMost = True
            Dim area As Rectangle = If(_parent IsNot Nothing AndAlso _parent.Visible, _parent.Bounds, Screen.PrimaryScreen.WorkingArea)
            _form.Location = New Point(area.X + (area.Width - _form.Width) \ 2, area.Y + (area.Height - _form.Height) \ 2)
            _default = Me
            ' The form is shown on the calling thread, so it repaints only when that thread
            ' refreshes it; DevExpress runs a splash form on a thread of its own.
            _form.Show()
            _form.Refresh()
        End Sub

        Private Sub Hide()
            If _form IsNot Nothing Then
                _form.Close()
                _form.Dispose()
                _form = Nothing
            End If
            If Object.ReferenceEquals(_default, Me) Then _default = Nothing
        End Sub
    End Class

End Namespace
