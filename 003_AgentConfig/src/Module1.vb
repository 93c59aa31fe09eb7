' Sets the current thread's UI culture from a culture name, and shows an error dialog for names
' that fail.
Imports System.Resources

Module Module1

    Public Sub SetUICulture(ByVal Culture As String)
        Try
            Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(Culture)
        Catch ex As Exception
            MessageBox.Show("Locale '" & Culture & "' isn't supported", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Module
