''' <summary>
''' The wait form the screens show through SplashScreenManager while they load or save
''' (ShowForm(Me, GetType(waitForm), ...), SetWaitFormDescription, CloseForm).
''' </summary>
Public Class waitForm
    Inherits DevExpress.XtraWaitForm.WaitForm

    Public Sub New()
        MyBase.New()
        Me.Name = "waitForm"
        Me.Text = "Vui lòng đợi"
        SetCaption("Vui lòng đợi...")
        SetDescription("Đang xử lý...")
    End Sub
End Class
