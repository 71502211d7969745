''' <summary>
''' Holds the path of the open project in masir1; "FendeBex" or "" means no project is open.
''' </summary>
Public Class masirs

    ''' <summary>
    ''' File > New: asks where the new project goes and creates an empty project file there, which
    ''' extract_one_file then unpacks into empty part files. Cancel leaves "FendeBex".
    ''' </summary>
    Public Sub save1()
        cm1Save.FileName = ""
        If cm1Save.ShowDialog() = DialogResult.OK And cm1Save.FileName <> "" Then
            Dim f As Integer = FreeFile()
            FileOpen(f, cm1Save.FileName, OpenMode.Output)
            FileClose(f)
            masir1.Text = cm1Save.FileName
        Else
            masir1.Text = "FendeBex"
        End If
    End Sub

    ''' <summary>File > Open: asks for an existing project file. Cancel leaves "FendeBex".</summary>
    Public Sub open1()
        cm1Open.FileName = ""
        If cm1Open.ShowDialog() = DialogResult.OK And cm1Open.FileName <> "" Then
            masir1.Text = cm1Open.FileName
        Else
            masir1.Text = "FendeBex"
        End If
    End Sub
End Class
