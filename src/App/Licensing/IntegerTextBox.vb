' Restricts a TextBox to digits, control characters and one occurrence per text of a character
' taken from a string-table entry. The key handlers also reject Insert and the Ctrl+V character
' code. The mouse handlers make the box read-only from a right-button press until any button is
' released.
Namespace App.Licensing
''' <summary>
''' ユーザーインターフェースを考慮したTextBox
''' </summary>
Friend Class IntegerTextBox
    Inherits TextBox

    Public Sub New()
        MyBase.New()

        ' コントロールにイベント ハンドラを追加します。
        AddHandler Me.KeyDown, AddressOf Me.TextBox_KeyDown

        ' The right-button press sets ReadOnly and the next MouseUp clears it, so both handlers
        ' must stay wired or the box stays locked.
        AddHandler Me.MouseDown, AddressOf Me.TextBox_MouseDown

        AddHandler Me.KeyPress, AddressOf Me.TextBox_KeyPress

        AddHandler Me.MouseUp, AddressOf Me.TextBox_MouseUp

    End Sub
    'マウスボタンを押したとき
    Private Sub TextBox_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown

        '右クリックで反応を停止するように致しました。

        '右ボタンを押した時(▽を押した時にキー入力を無効化)
        If e.Button = MouseButtons.Right Then
            'テキストボックスへのユーザー入力のみ無効化します
            Me.ReadOnly = True
        End If

    End Sub
    'マウスボタンを離したとき
    Private Sub TextBox_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseUp
        'マウスボタンを離したらキー入力を可能にします
        [ReadOnly] = False
    End Sub
    'キーが押されたとき
    Private Sub TextBox_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        'キーコード45(Insert)なら無効にする
        If e.KeyValue = Keys.Insert Then e.Handled = True

    End Sub
    'キーが入力されたとき
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress

        ' Ctrl+V produces character code 22. Char.IsControl accepts that code, so it must be
        ' rejected explicitly.
        Dim keyCode As Int32 = Convert.ToInt32(e.KeyChar)

        '数字、制御文字、指定文字(1回のみ)以外とCtrl+V(22)の入力は無効にする
        If Not (Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Or
           (CStr(e.KeyChar) = Localization.StringTable.GetString185() And Not Text.Contains(Localization.StringTable.GetString185()))) Or keyCode = 22 Then
            e.Handled = True
        End If
    End Sub
End Class
End Namespace
