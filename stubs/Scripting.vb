' COM のスクリプト ランタイム (Scripting.FileSystemObject, TextStream) の代わり。System.IO で本当に書く。
Namespace Scripting
    Public Class FileSystemObject
        Public Function CreateTextFile(ByVal FileName As String, ByVal Overwrite As Boolean, ByVal Unicode As Boolean) As TextStream
            ' Encoding.Default can be UTF-8 off Windows, whereas the real object writes the ANSI
            ' code page.
            Dim enc As System.Text.Encoding = System.Text.Encoding.Default
            If Unicode Then enc = System.Text.Encoding.Unicode
            Return New TextStream(New System.IO.FileStream(FileName, If(Overwrite, System.IO.FileMode.Create, System.IO.FileMode.CreateNew)), enc)
        End Function
    End Class

    'WriteLine と Close は StreamWriter のもの
    Public Class TextStream
        Inherits System.IO.StreamWriter

        Public Sub New(ByVal stream As System.IO.Stream, ByVal enc As System.Text.Encoding)
            MyBase.New(stream, enc)
        End Sub
    End Class
End Namespace
