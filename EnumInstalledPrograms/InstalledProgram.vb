Public Class InstalledProgram

    Public DisplayName As String
    Public Version As String
    Public IsUpdate As Boolean

    Public Shared Function GetInstalledPrograms(ByVal ComputerName As String, ByVal IncludeUpdates As Boolean) As List(Of InstalledProgram)
        Dim LocalMachine As RegistryKey
        Try
            ' A blank name is this computer, any other is reached through its Remote Registry service
            If Trim(ComputerName) = "" Then
                LocalMachine = Registry.LocalMachine
            Else
                LocalMachine = RegistryKey.OpenRemoteBaseKey(RegistryHive.LocalMachine, ComputerName)
            End If
        Catch ex As Exception
            ' Not contacted, access refused or no remote registry on this platform: Form1 shows
            ' its not-found message for Nothing.
            Return Nothing
        End Try

        Dim Programs As New List(Of InstalledProgram)
        ' Each subkey is one Add/Remove Programs entry; Wow6432Node holds the 32-bit programs on 64-bit Windows
        For Each KeyPath As String In New String() {"SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall", _
                                                     "SOFTWARE\Wow6432Node\Microsoft\Windows\CurrentVersion\Uninstall"}
            Dim UninstallKey As RegistryKey = LocalMachine.OpenSubKey(KeyPath)
            If UninstallKey Is Nothing Then Continue For
            For Each SubKeyName As String In UninstallKey.GetSubKeyNames()
                Dim Entry As RegistryKey = UninstallKey.OpenSubKey(SubKeyName)
                ' Entries without a name, or hidden from Add/Remove Programs, are left out
                If Entry.GetValue("DisplayName") Is Nothing OrElse CInt(Entry.GetValue("SystemComponent", 0)) = 1 Then Continue For
                Dim Program As New InstalledProgram
                Program.DisplayName = Entry.GetValue("DisplayName")
                Program.Version = Entry.GetValue("DisplayVersion", "")
                ' An update names the product it updates
                Program.IsUpdate = Entry.GetValue("ParentKeyName") IsNot Nothing
                If IncludeUpdates OrElse Not Program.IsUpdate Then Programs.Add(Program)
            Next
        Next
        Return Programs
    End Function

End Class
