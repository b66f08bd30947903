' Internet Explorer の ActiveX コントロール (AxSHDocVw.AxWebBrowser) の代わり。
' ページは読み込まず描きもしない。行ったアドレスを LocationURL に持ち、文字で見せるだけ。
' Refresh は Control のもの (いまのアドレスを描きなおす)。
Namespace AxSHDocVw
    Public Class AxWebBrowser
        Inherits System.Windows.Forms.Label
        Implements System.ComponentModel.ISupportInitialize

        Public OcxState As System.Windows.Forms.AxHost.State
        Private history As New System.Collections.Generic.List(Of String)
        Private historyIdx As Integer = -1

        Public Sub New()
            Me.BackColor = System.Drawing.Color.White
        End Sub

        Public ReadOnly Property LocationURL() As String
            Get
                Return Me.Text
            End Get
        End Property

        Public Sub Navigate2(ByVal URL As String)
            '戻ったあとなら先のアドレスは捨てる
            history.RemoveRange(historyIdx + 1, history.Count - historyIdx - 1)
            history.Add(URL)
            Me.ShowHistory(historyIdx + 1)
        End Sub

        Public Sub GoBack()
            ' With no earlier page this does nothing, whereas the real control's GoBack raises an
            ' error; GoForward is likewise silent here.
            If historyIdx > 0 Then Me.ShowHistory(historyIdx - 1)
        End Sub

        Public Sub GoForward()
            If historyIdx < history.Count - 1 Then Me.ShowHistory(historyIdx + 1)
        End Sub

        Public Sub [Stop]()
            '読み込むページがないので止めるものもない
        End Sub

        Private Sub ShowHistory(ByVal idx As Integer)
            historyIdx = idx
            Me.Text = history(idx)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
