Imports System.Data.SQLite
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A database made from src/schema.sql and the test's own rows in a folder of its own, and the
''' program's form opened on it through Load DB. Message boxes are answered and their texts kept;
''' the file dialog is answered with Open.
''' </summary>
Public Class Session
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Public ReadOnly DbFile As String = Path.Combine(Folder, "mice.db")
    Public ReadOnly Form As New mouselistmoderator
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>The button that answers a question box.</summary>
    Public Answer As String = "Yes"
    Private WithEvents Boxes As New Timer With {.Interval = 50}
    Private ReadOnly Answered As New HashSet(Of Form)

    ''' <summary>The tests' own rows of mice.sql.</summary>
    Public Shared ReadOnly Mice As String = Data("mice.sql")

    Public Sub New(Optional rows As String = "")
        Directory.CreateDirectory(Folder)
        Exec(Data("schema.sql") & rows)
        Boxes.Start()
        Form.Show()
        Form.OpenFileDialog1.FileName = DbFile
        Form.BtnLoadDB.PerformClick()
    End Sub

    Private Shared Function Data(name As String) As String
        Return File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name))
    End Function

    Public Sub Exec(sql As String)
        Using cn As New SQLiteConnection("Data Source=" & DbFile), cmd As New SQLiteCommand(sql, cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Function Query(sql As String) As DataTable
        Dim table As New DataTable
        Using cn As New SQLiteConnection("Data Source=" & DbFile), adapter As New SQLiteDataAdapter(sql, cn)
            adapter.Fill(table)
        End Using
        Return table
    End Function

    Public Function Scalar(sql As String) As String
        Dim table = Query(sql)
        Return If(table.Rows.Count = 0, Nothing, table.Rows(0)(0).ToString)
    End Function

    ''' <summary>A mouse press on a grid row, as the grid raises CellMouseDown.</summary>
    Public Shared Sub Press(grid As DataGridView, row As Integer, Optional button As MouseButtons = MouseButtons.Left)
        Raise(grid, "OnCellMouseDown", New DataGridViewCellMouseEventArgs(0, row, 1, 1, New MouseEventArgs(button, 1, 1, 1, 0)))
    End Sub

    ''' <summary>Types into a box and leaves it, as its LostFocus handler sees it.</summary>
    Public Shared Sub Type(box As TextBox, text As String)
        box.Text = text
        Raise(box, "OnLostFocus", EventArgs.Empty)
    End Sub

    Private Shared Sub Raise(control As Control, method As String, args As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {args})
    End Sub

    Public Function Column(grid As DataGridView, name As String) As String()
        Return grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(name).Value.ToString).ToArray()
    End Function

    Private Sub Boxes_Tick(sender As Object, e As EventArgs) Handles Boxes.Tick
        For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot Form AndAlso f.Visible AndAlso Answered.Add(f)).ToList()
            Dim buttons = box.Controls.OfType(Of Button)()
            Dim text = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If text IsNot Nothing Then Messages.Add(CStr(text.GetValue(box)))
            Dim pick = If(buttons.FirstOrDefault(Function(b) b.Text = Answer), buttons.First(Function(b) b.Text = "OK" OrElse b.Text = "Open"))
            pick.PerformClick()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Boxes.Stop()
        Form.Close()
        Form.Dispose()
        Directory.Delete(Folder, True)
    End Sub
End Class
