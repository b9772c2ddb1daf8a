Imports System.Configuration

Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Loads the user the settings name (sign-in is not rebuilt) before the main window opens.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            Try
                LoadUser(ConfigurationManager.AppSettings("UserName"))
            Catch ex As Exception
                Thongbao("Không kết nối được cơ sở dữ liệu: " & ex.Message, MsgBoxStyle.Critical)
                e.Cancel = True
            End Try
        End Sub

    End Class

End Namespace
