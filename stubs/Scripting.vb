' A replacement for the Windows scripting runtime's file objects (FileSystemObject, TextStream): it
' writes real text files, with only the members that src/ calls.
Imports System.IO

Namespace Scripting
    Public Class FileSystemObject
        ''' <summary>
        ''' Opens a new text file of that name; where one exists, overwrite True replaces it and
        ''' False fails.
        ''' </summary>
        Public Function CreateTextFile(fileName As String, overwrite As Boolean) As TextStream
            Return New TextStream(New FileStream(fileName, If(overwrite, FileMode.Create, FileMode.CreateNew)))
        End Function
    End Class

    Public Class TextStream
        Private ReadOnly writer As StreamWriter

        Friend Sub New(file As Stream)
            writer = New StreamWriter(file) With {.NewLine = vbCrLf}
        End Sub

        Public Sub WriteLine(text As String)
            writer.WriteLine(text)
        End Sub

        Public Sub Close()
            writer.Close()
        End Sub
    End Class
End Namespace
