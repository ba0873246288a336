' Each job of the program, run through Form1 as its users run it, on the registry that the test
' command names in MONO_REGISTRY_PATH (stubs/registry).
Public Class JobTests

    ''' <summary>
    ''' Searches nested containers too and takes the first match, so a missing name throws
    ''' IndexOutOfRangeException and a control of another type throws InvalidCastException.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(ByVal Form As Form, ByVal Name As String) As T
        Return DirectCast(Form.Controls.Find(Name, True)(0), T)
    End Function

    ' Clicks Get Programs and pumps messages until the search has finished; gives the rows as Name|Version|Is Update, sorted
    Private Shared Function GetPrograms(ByVal Form As Form1) As String()
        Find(Of Button)(Form, "PopulateBtn").PerformClick()
        ' The form must be disabled with a marquee bar once the search starts; the loop below
        ' treats Enabled coming back as the sign that it has finished.
        Assert.False(Form.Enabled)
        Assert.Equal(ProgressBarStyle.Marquee, Find(Of ProgressBar)(Form, "Progbar").Style)
        Dim Deadline As Date = Now.AddSeconds(30)
        ' DoEvents lets the form handle its pending messages so the code that re-enables it can
        ' run; the 30-second deadline stops a stuck search from hanging the run, and the assert
        ' after it then fails.
        Do Until Form.Enabled OrElse Now > Deadline
            Application.DoEvents()
        Loop
        Assert.True(Form.Enabled)
        Dim Rows As New List(Of String)
        For Each Item As ListViewItem In Find(Of ListView)(Form, "ProgramsLvw").Items
            ' Columns 1 and 2 hold the version and the Yes/No update flag; an entry without
            ' DisplayVersion gives an empty middle field.
            Rows.Add(Item.Text & "|" & Item.SubItems(1).Text & "|" & Item.SubItems(2).Text)
        Next
        ' Sorting makes the expected arrays independent of the order in which the registry lists
        ' its subkeys.
        Rows.Sort()
        Return Rows.ToArray()
    End Function

    <Fact>
    Public Sub Start_MyApplicationOpensForm1()
        ' CreateInstance with nonPublic True reaches the constructor even if it is not public;
        ' OnCreateMainForm fills MainForm as at startup, but no message loop is started.
        Dim AppType As Type = GetType(Form1).Assembly.GetType("EnumPrograms.My.MyApplication")
        Dim App As Object = Activator.CreateInstance(AppType, True)
        AppType.GetMethod("OnCreateMainForm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(App, Nothing)
        Using Form As Form = AppType.GetProperty("MainForm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(App)
            Form.Show()
            Assert.IsType(Of Form1)(Form)
            Assert.Equal("Find Installed Programs", Form.Text)
            Assert.Equal(16, Form.Icon.Width)
        End Using
    End Sub

    <Fact>
    Public Sub GetPrograms_ListsProgramsWithoutUpdates()
        Using Form As New Form1
            Form.Show()
            ' The update entry in the stub registry is left out because IncludeChk starts
            ' unchecked, and the count label matches the three rows.
            Assert.Equal(New String() {"Sample 32-bit Tool|3.0|No", "Sample Archiver|19.00|No", "Sample Editor|2.1.0|No"}, GetPrograms(Form))
            Assert.Equal("3", Find(Of Label)(Form, "ProgramsFoundLbl").Text)
        End Using
    End Sub

    <Fact>
    Public Sub IncludeUpdates_ListsUpdatesToo()
        Using Form As New Form1
            Form.Show()
            Find(Of CheckBox)(Form, "IncludeChk").Checked = True
            Assert.Equal(New String() {"Sample 32-bit Tool|3.0|No", "Sample Archiver|19.00|No", "Sample Editor|2.1.0|No", _
                                       "Update for Sample Editor (KB100001)||Yes"}, GetPrograms(Form))
        End Using
    End Sub

    <Fact>
    Public Sub OnlyShowUpdates_LocksIncludeUpdatesAndListsUpdatesOnly()
        Using Form As New Form1
            Form.Show()
            Dim Include As CheckBox = Find(Of CheckBox)(Form, "IncludeChk")
            Dim UpdatesOnly As CheckBox = Find(Of CheckBox)(Form, "UpdatesOnlyChk")
            ' Checking updates-only must force IncludeChk on and lock it; unchecking must clear it
            ' and unlock it again.
            UpdatesOnly.Checked = True
            Assert.True(Include.Checked)
            Assert.False(Include.Enabled)
            Assert.Equal(New String() {"Update for Sample Editor (KB100001)||Yes"}, GetPrograms(Form))
            UpdatesOnly.Checked = False
            Assert.False(Include.Checked)
            Assert.True(Include.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub AnotherComputer_NotContactedGivesNothing()
        ' Mono has no remote registry, so every computer name ends as one that can't be contacted
        Assert.Null(InstalledProgram.GetInstalledPrograms("OTHERPC", False))
    End Sub

    <Fact>
    Public Sub Export_ReplacesProgramListWithListedNames()
        ' A file that already has content checks that exporting overwrites it rather than
        ' appending.
        IO.File.WriteAllText("programlist.txt", "older list" & vbCrLf)
        Using Form As New Form1
            Form.Show()
            Dim Export As Button = Find(Of Button)(Form, "Button1")
            ' Export is unusable before a list exists and is disabled again after a successful
            ' export.
            Assert.False(Export.Enabled)
            GetPrograms(Form)
            Export.PerformClick()
            ' Only display names are written, one per line; they are sorted because the file
            ' follows the list view's order.
            Dim Names As String() = IO.File.ReadAllLines("programlist.txt")
            Array.Sort(Names)
            Assert.Equal(New String() {"Sample 32-bit Tool", "Sample Archiver", "Sample Editor"}, Names)
            Assert.Equal("Esportazione completata.", Find(Of Label)(Form, "Label4").Text)
            Assert.False(Export.Enabled)
        End Using
    End Sub

End Class
