' Keeps a TextBox numeric-only by rejecting keypresses other than digits and control characters,
' as well as Insert and the Ctrl+V code 22. The box is read-only from a right-button press until
' the next mouse release.
Imports System.ComponentModel

Namespace WordCount_Mini
Public Class integerTextBox
    Inherits TextBox
    Public Sub New()
        MyBase.New()


        ' コントロールにイベント ハンドラを追加します。 
        AddHandler Me.KeyDown, AddressOf Me.ControlKeyDisable
        AddHandler Me.MouseDown, AddressOf Me.RightMouseDownPushButton
        AddHandler Me.KeyPress, AddressOf Me.NumericValidator
        AddHandler Me.MouseUp, AddressOf Me.RightMouseDownPushButtonUp
    End Sub
    Private Sub RightMouseDownPushButton(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown

        '右ボタンを押した時(▽を押した時にキー入力を無効化)
        If e.Button = MouseButtons.Right Then
            'テキストボックスへのユーザー入力のみ無効化します
            Me.ReadOnly = True
        End If
    End Sub
    ''' <summary>
    ''' Clears ReadOnly on the release of any button, which ends the lock set by
    ''' RightMouseDownPushButton.
    ''' </summary>
    Private Sub RightMouseDownPushButtonUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseUp
        'マウスボタンを離したらキー入力を可能にします
        Me.ReadOnly = False
    End Sub
    Private Sub ControlKeyDisable(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        'キーコード45(Insert)ならキーを無効にする
        If e.KeyValue = Keys.Insert Then e.Handled = True

    End Sub
    Private Sub NumericValidator(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress
        Dim keyascii As Integer = Convert.ToInt32(e.KeyChar)


        '数字と制御文字以外、およびCtrl+V(22)の入力は無効にする
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar)) Or keyascii = 22 Then e.Handled = True
    End Sub
End Class
End Namespace
