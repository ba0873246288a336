' Lists the programs installed on a named computer and can export their names to a text file.
' Clicking the populate button freezes the form and starts a background thread with the computer
' name and the include-updates flag. That thread calls InstalledProgram.GetInstalledPrograms and
' hands the list back to the UI thread through Invoke. The list view is then filled, filtered by
' the two checkboxes, and the export button is enabled.
Imports EnumInstalledPrograms

Public Class Form1

    Private Delegate Sub Dlgt(ByVal Results As List(Of InstalledProgram))

    Private Structure Args
        Dim ComputerName As String
        Dim IncludeUpdates As Boolean
    End Structure

    Private Sub PopulateBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopulateBtn.Click
        ' Disabling the whole form stops a second search from starting while a thread is still
        ' running; it is re-enabled in GetProgramsFinished.
        Me.Enabled = False
        Me.ProgramsFoundLbl.Text = 0
        Me.Progbar.Style = ProgressBarStyle.Marquee
        Me.ProgramsLvw.Items.Clear()

        ' Can only use 1 parameter in threading delegates, so using a struct keeps things neat
        Dim Arguments As New Args
        Arguments.ComputerName = Me.ComputerNameBox.Text
        Arguments.IncludeUpdates = Me.IncludeChk.Checked

        ' start search
        Dim th As New Threading.Thread(AddressOf BG_GetPrograms)
        ' A background thread lets the application exit even while a search is still in progress.
        th.IsBackground = True
        th.Start(Arguments)
    End Sub

    Private Sub BG_GetPrograms(ByVal Arguments As Object)
        Dim SearchArgs As Args = DirectCast(Arguments, Args)
        Dim Results As List(Of InstalledProgram) = _
            InstalledProgram.GetInstalledPrograms(SearchArgs.ComputerName, SearchArgs.IncludeUpdates)
        ' Controls may only be touched on the UI thread, so the results are marshalled there;
        ' wrapping the list in an object array passes it as the single argument.
        Me.Invoke(New Dlgt(AddressOf GetProgramsFinished), New Object() {Results})
    End Sub

    Private Sub GetProgramsFinished(ByVal InstalledPrograms As List(Of InstalledProgram))
        If Not InstalledPrograms Is Nothing Then
            'Add each program to listview
            For i As Integer = 0 To InstalledPrograms.Count - 1
                Dim lvw As New ListViewItem(InstalledPrograms(i).DisplayName)
                lvw.SubItems.Add(New ListViewItem.ListViewSubItem(lvw, InstalledPrograms(i).Version))
                ' Update rows are kept only if either box is ticked, and other rows are dropped
                ' when UpdatesOnly is ticked. For example, with UpdatesOnly ticked, only rows
                ' whose IsUpdate is true appear.
                If InstalledPrograms(i).IsUpdate Then
                    If Me.UpdatesOnlyChk.Checked OrElse Me.IncludeChk.Checked Then
                        lvw.SubItems.Add(New ListViewItem.ListViewSubItem(lvw, "Yes"))
                        Me.ProgramsLvw.Items.Add(lvw)
                    End If
                Else
                    If Not Me.UpdatesOnlyChk.Checked Then
                        lvw.SubItems.Add(New ListViewItem.ListViewSubItem(lvw, "No"))
                        Me.ProgramsLvw.Items.Add(lvw)
                    End If
                End If
            Next
        End If


        Me.Enabled = True
        Me.Progbar.Style = ProgressBarStyle.Blocks

        If Me.ProgramsLvw.Items.Count = 0 Then
            MessageBox.Show("No programs were found - this could either be because the computer " & _
                            "you specified could not be contacted, or because there were no programs installed on " & _
                            "the computer (that is not very likely really though is it)." & vbNewLine & _
                            "Try again... but this time type the computer name correctly.", "Oh Dear", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else

            ' This counts the rows after filtering, not every program returned.
            Me.ProgramsFoundLbl.Text = Me.ProgramsLvw.Items.Count.ToString()
        End If

        Me.Button1.Enabled = True

    End Sub

    Private Sub UpdatesOnlyChk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdatesOnlyChk.CheckedChanged
        Me.IncludeChk.Enabled = Not Me.UpdatesOnlyChk.Checked
        ' Ticking UpdatesOnly also ticks and locks IncludeChk, so the search asks for updates.
        Me.IncludeChk.Checked = Me.UpdatesOnlyChk.Checked
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Label4.Visible = True
        Me.Button1.Enabled = False
        ' Deleting the file first makes the append write a fresh file instead of adding to an old
        ' export.
        If System.IO.File.Exists("programlist.txt") Then System.IO.File.Delete("programlist.txt")
        Dim listapr = ""
        For i As Integer = 0 To Me.ProgramsLvw.Items.Count - 1
            listapr = listapr & Me.ProgramsLvw.Items(i).Text & vbCrLf

        Next

        System.IO.File.AppendAllText("programlist.txt", listapr)

        Me.Label4.Text = "Esportazione completata."
    End Sub
End Class
