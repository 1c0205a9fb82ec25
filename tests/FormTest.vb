Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions

''' <summary>
''' Each test starts the program's own Form1 on a start list, a favourites file and a copy of
''' Companies.csv in a folder of its own, the way the start command lays them out.
''' </summary>
Public MustInherit Class FormTest
    Private Shared ReadOnly WorkFolder As String = Path.Combine(Path.GetTempPath(), "screener-tests")

    ''' <summary>Where one of the program's C:\Easyfund paths lies with MONO_IOMAP=all.</summary>
    Protected Shared Function Easyfund(ByVal ParamArray parts() As String) As String
        Return Path.Combine({WorkFolder, "C:", "Easyfund"}.Concat(parts).ToArray())
    End Function

    <SetUp>
    Public Sub LayOutFiles()
        If Directory.Exists(WorkFolder) Then Directory.Delete(WorkFolder, True)
        Directory.CreateDirectory(Easyfund("Data Updates"))
        Environment.CurrentDirectory = WorkFolder
        File.Copy(Path.Combine(TestContext.CurrentContext.TestDirectory, "Companies.csv"), Easyfund("Data Updates", "Companies.csv"))
        File.WriteAllLines(Easyfund("Easyfund.txt"), {"Companies.csv", "NYSE"})
        ' A new process starts with no file name or exchange in Module1.
        strFileName2 = Nothing
        ECode = Nothing
    End Sub

    <TearDown>
    Public Sub CloseForm()
        WindowsApplication1.My.MyProject.Forms.Form1 = Nothing
    End Sub

    Protected Shared Function StartForm() As Form1
        Dim form As Form1 = WindowsApplication1.My.MyProject.Forms.Form1
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Brings the button's tab to the front, as a user does, and clicks it.</summary>
    Protected Shared Sub Click(ByVal button As Button)
        Dim page As Control = button.Parent
        Do Until TypeOf page Is TabPage
            page = page.Parent
        Loop
        DirectCast(page.Parent, TabControl).SelectedTab = DirectCast(page, TabPage)
        button.PerformClick()
    End Sub

    ''' <summary>Raises the grid's CellClick for a cell of the row, as a mouse click on it does.</summary>
    Protected Shared Sub ClickRow(ByVal grid As DataGridView, ByVal row As Integer)
        Dim onCellClick As MethodInfo = GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        onCellClick.Invoke(grid, {New DataGridViewCellEventArgs(1, row)})
    End Sub

    ''' <summary>Empties the market-cap field of the given companies in the data file.</summary>
    Protected Shared Sub BlankMarketCaps(ByVal ParamArray blank() As String)
        Dim file As String = Easyfund("Data Updates", "Companies.csv")
        IO.File.WriteAllLines(file, IO.File.ReadAllLines(file).Select(Function(line) If(blank.Contains(line.Split(","c)(0)), Regex.Replace(line, "^((?:[^,]*,){5})[^,]*", "$1"), line)))
    End Sub

    Protected Shared Function MarketCapOf(ByVal grid As DataGridView, ByVal symbol As String) As Object
        Return (From row As DataGridViewRow In grid.Rows Where CStr(row.Cells(0).Value) = symbol Select row.Cells(5).Value).Single()
    End Function

    Protected Shared Function Symbols(ByVal grid As DataGridView) As String()
        Return (From row As DataGridViewRow In grid.Rows Where Not row.IsNewRow Select CStr(row.Cells(0).Value)).ToArray()
    End Function
End Class
