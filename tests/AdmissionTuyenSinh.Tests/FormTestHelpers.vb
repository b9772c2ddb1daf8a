' What the form tests share: FormTest, the base of a test class (its database, the messages the
' screens say, the forms it opened), and FormTestHelpers, the calls that drive a form as its user does
' (controls and members by name, clicks, combos, grids, dialogs, the round tree, report previews, SQL).
Imports System.IO
Imports System.Reflection
Imports ESSConnect

''' <summary>A test class that opens forms: a fresh database, mdlMsg's messages captured, its forms and files gone on Dispose.</summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected ReadOnly mDb As TestDatabase
    ''' <summary>What mdlMsg.Thongbao was asked to say, in order.</summary>
    Protected ReadOnly mMessages As New List(Of String)
    ''' <summary>The answer to a Yes/No question; any other message is answered OK.</summary>
    Protected mAnswer As MsgBoxResult = MsgBoxResult.Yes
    Protected ReadOnly mForms As New List(Of Form)
    Private mFolder As String

    ''' <param name="ownDatabase">False: the test class points Connect at its fixture's database itself.</param>
    Protected Sub New(Optional ownDatabase As Boolean = True)
        If ownDatabase Then mDb = New TestDatabase()
        mdlMsg.MessageAnswer = Function(msg As String, style As MsgBoxStyle)
                                   mMessages.Add(msg)
                                   Return If((style And MsgBoxStyle.YesNo) = MsgBoxStyle.YesNo, mAnswer, MsgBoxResult.Ok)
                               End Function
    End Sub

    ''' <summary>Shows a form as the main window does; it is disposed with the test.</summary>
    Protected Function Open(Of T As Form)(frm As T) As T
        mForms.Add(frm)
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>A folder of the test's own for the files it writes (made when first asked for).</summary>
    Protected ReadOnly Property Folder As String
        Get
            If mFolder Is Nothing Then
                mFolder = Path.Combine(Path.GetTempPath(), Me.GetType().Name & "_" & Guid.NewGuid().ToString("N").Substring(0, 8))
                Directory.CreateDirectory(mFolder)
            End If
            Return mFolder
        End Get
    End Property

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
        For Each f In mForms
            f.Dispose()
        Next
        mdlMsg.MessageAnswer = Nothing
        If mDb IsNot Nothing Then mDb.Dispose()
        Try
            If mFolder IsNot Nothing Then Directory.Delete(mFolder, True)
        Catch
        End Try
    End Sub
End Class

Public Module FormTestHelpers

    Public Function P(name As String, value As Object, Optional type As SqlDbType = SqlDbType.Variant) As SqlClient.SqlParameter
        Dim prm As New SqlClient.SqlParameter(name, If(value, DBNull.Value))
        If type <> SqlDbType.Variant Then prm.SqlDbType = type
        Return prm
    End Function

    Public Function Q(sql As String, ParamArray ps() As SqlClient.SqlParameter) As DataTable
        Return Connect.SelectTable(sql, ps)
    End Function

    Public Function Scalar(sql As String, ParamArray ps() As SqlClient.SqlParameter) As Object
        Return Connect.ExecuteScalar(sql, ps)
    End Function

    ''' <summary>A control of the form (or of a user control on it) by its name.</summary>
    Public Function Ctl(Of T As Control)(frm As Control, name As String) As T
        Return CType(frm.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>A control, component or field of an object by its name, Private ones and a base class's too (a WithEvents member is a property over the field "_name").</summary>
    Public Function Member(obj As Object, name As String) As Object
        Dim t As Type = obj.GetType()
        While t IsNot Nothing
            Dim pr = t.GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
            If pr IsNot Nothing Then Return pr.GetValue(obj)
            Dim f = t.GetField(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
            If f IsNot Nothing Then Return f.GetValue(obj)
            t = t.BaseType
        End While
        Throw New MissingMemberException(obj.GetType().Name, name)
    End Function

    ''' <summary>The main view of a grid control of the form.</summary>
    Public Function View(frm As Control, grid As String) As DevExpress.XtraGrid.Views.Grid.GridView
        Return CType(Ctl(Of DevExpress.XtraGrid.GridControl)(frm, grid).MainView, DevExpress.XtraGrid.Views.Grid.GridView)
    End Function

    ''' <summary>Clicks a button, menu or bar item of the form by its name (see Click(item)).</summary>
    Public Sub Click(frm As Control, name As String)
        Dim found = frm.Controls.Find(name, True)
        Click(If(found.Length > 0, found(0), Member(frm, name)))
    End Sub

    ''' <summary>Clicks a shown button as the user does; a button the designer hides, a menu or bar item through its Click event.</summary>
    Public Sub Click(item As Object)
        Dim btn = TryCast(item, Button)
        If btn IsNot Nothing AndAlso btn.Visible Then
            btn.PerformClick()
        Else
            item.GetType().GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {GetType(EventArgs)}, Nothing).Invoke(item, {EventArgs.Empty})
        End If
        Application.DoEvents()
    End Sub

    ''' <summary>Chooses a value in a combo box of the form.</summary>
    Public Sub Pick(frm As Control, combo As String, value As Object)
        Ctl(Of ComboBox)(frm, combo).SelectedValue = value
        Application.DoEvents()
    End Sub

    ''' <summary>A column of the grid's rows, in the grid's order.</summary>
    Public Function Column(grv As DevExpress.XtraGrid.Views.Grid.GridView, field As String) As List(Of String)
        Return Enumerable.Range(0, grv.RowCount).Select(Function(h) Convert.ToString(grv.GetRowCellValue(h, field))).ToList()
    End Function

    ''' <summary>Runs a command that asks where to save (mdlCommon.AskSaveFileName), answering file.</summary>
    Public Sub SaveAs(file As String, command As Action)
        Dim ask = mdlCommon.AskSaveFileName
        mdlCommon.AskSaveFileName = Function(filter) file
        Try
            command()
        Finally
            mdlCommon.AskSaveFileName = ask
        End Try
    End Sub

    Public Sub Pump()
        For i = 1 To 10
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>Acts on the dialog of type T once it shows (while the caller waits in ShowDialog).</summary>
    Public Sub OnDialog(Of T As Form)(act As Action(Of T))
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                If f Is Nothing Then Return
                                tm.Stop()
                                tm.Dispose()
                                Pump()
                                act(f)
                            End Sub
        tm.Start()
    End Sub

    ''' <summary>Picks a sitting (by default year 2024, sitting 1) in the form's round tree.</summary>
    Public Sub ChonDotThi(frm As Control, Optional Nam As Integer = 2024, Optional Dot_thi As Integer = 1)
        ' The round tree holds a leftover subject tree with a TreeView of the same name: take the filled one.
        Dim trv = frm.Controls.Find("trvTuyenSinh", True).Cast(Of TreeView).First(Function(t) t.Nodes.Count > 0)
        Dim node As TreeNode = AllNodes(trv).FirstOrDefault(Function(n)
                                                                Dim p = If(n.Tag, "").ToString.Split("#"c)
                                                                Return p.Length >= 6 AndAlso p(1) = CStr(Nam) AndAlso p(2) = CStr(Dot_thi)
                                                            End Function)
        Assert.NotNull(node)
        trv.SelectedNode = node
        Application.DoEvents()
    End Sub

    Public Function AllNodes(trv As TreeView) As List(Of TreeNode)
        Dim lst As New List(Of TreeNode)
        Dim stack As New Stack(Of TreeNode)(trv.Nodes.Cast(Of TreeNode))
        While stack.Count > 0
            Dim n = stack.Pop()
            lst.Add(n)
            For Each c As TreeNode In n.Nodes
                stack.Push(c)
            Next
        End While
        Return lst
    End Function

    ''' <summary>The report previews open now, closed after reading.</summary>
    Public Function Previews() As List(Of DevExpress.XtraReports.UI.XtraReport)
        Dim lst As New List(Of DevExpress.XtraReports.UI.XtraReport)
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "ReportPreviewForm" Then
                lst.Add(CType(Member(f, "mReport"), DevExpress.XtraReports.UI.XtraReport))
                f.Close()
            End If
        Next
        Return lst
    End Function

    ''' <summary>The rows a report was given: its own data, or the view it hands to its subreports.</summary>
    Public Function ReportRows(rpt As DevExpress.XtraReports.UI.XtraReport) As DataTable
        Dim src As Object = rpt.DataSource
        If src Is Nothing Then
            For Each f In rpt.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
                If f.FieldType Is GetType(DataView) AndAlso f.GetValue(rpt) IsNot Nothing Then src = f.GetValue(rpt)
            Next
        End If
        Return If(TypeOf src Is DataView, CType(src, DataView).ToTable, CType(src, DataTable))
    End Function

    ''' <summary>Runs act as on a machine set to culture name (vi-VN writes 21.75 as "21,75").</summary>
    Public Sub UnderCulture(name As String, act As Action)
        Dim was = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(name)
        Try
            act()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = was
        End Try
    End Sub

    ''' <summary>The candidate numbers a report was given.</summary>
    Public Function SoBaoDanh(rpt As DevExpress.XtraReports.UI.XtraReport) As List(Of String)
        Return ReportRows(rpt).Rows.Cast(Of DataRow).Select(Function(r) r("So_bao_danh").ToString).ToList()
    End Function
End Module
