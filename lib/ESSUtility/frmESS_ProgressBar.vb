' Stands in for the maker's ESSUtility.frmESS_ProgressBar: a small window with two progress bars
' (the whole task and the current step) that a long loop updates as it goes.
Namespace ESSUtility
    Public Class frmESS_ProgressBar
        Inherits System.Windows.Forms.Form

        Private ReadOnly pgbMaster As New ProgressBar With {.Dock = DockStyle.Top, .Height = 22}
        Private ReadOnly pgbSlave As New ProgressBar With {.Dock = DockStyle.Top, .Height = 22}
        Private ReadOnly lblCaption As New Label With {.Dock = DockStyle.Top, .Height = 24, .TextAlign = ContentAlignment.MiddleLeft}

        Public Sub New()
            Text = "Tiến trình"
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterScreen
            ControlBox = False
            ShowInTaskbar = False
            TopMost = True
            ClientSize = New Size(420, 84)
            Padding = New Padding(8)
            Controls.Add(pgbSlave)
            Controls.Add(pgbMaster)
            Controls.Add(lblCaption)
        End Sub

        ''' <summary>The number of steps of the whole task.</summary>
        Public Property Master_Max() As Integer
            Get
                Return pgbMaster.Maximum
            End Get
            Set(ByVal value As Integer)
                pgbMaster.Maximum = Math.Max(value, 0)
            End Set
        End Property

        ''' <summary>The number of steps of the current part.</summary>
        Public Property Slave_Max() As Integer
            Get
                Return pgbSlave.Maximum
            End Get
            Set(ByVal value As Integer)
                pgbSlave.Maximum = Math.Max(value, 0)
            End Set
        End Property

        ''' <summary>
        ''' Shows the window (once) and moves both bars to the given steps, with the caption; the
        ''' window repaints at once, since the caller's loop keeps the UI thread busy.
        ''' </summary>
        Public Overloads Sub Show(ByVal Master_Value As Integer, ByVal Slave_Value As Integer, ByVal Caption As String)
            pgbMaster.Value = Math.Max(pgbMaster.Minimum, Math.Min(Master_Value, pgbMaster.Maximum))
            pgbSlave.Value = Math.Max(pgbSlave.Minimum, Math.Min(Slave_Value, pgbSlave.Maximum))
            lblCaption.Text = Caption & " (" & pgbMaster.Value & "/" & pgbMaster.Maximum & ")"
            If Not Visible Then MyBase.Show()
            Refresh()
            Application.DoEvents()
        End Sub
    End Class
End Namespace
