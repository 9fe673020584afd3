' A dialog for editing one string. The caller calls SetInitialValue before showing it, then reads
' Confirmed and EditedValue after it closes. The OK button or the Enter key copies the text and
' sets Confirmed. Cancel or any other close leaves Confirmed False.
Namespace App
Public Class ValueEditForm
    Public Confirmed As Boolean = False      'ＯｋかＣａｎｃｅｌかを判断するフラグ
    Public EditedValue As String = ""        '入力する値

#Region "初期化"
    Public Sub SetInitialValue(ByVal existValue As String, ByVal maxCharNum As Integer)
        Me.ValueTextBox.Text = existValue       '編集するものがある場合の既存の値
        ' MaxLength only limits typing, so a longer existing value is kept whole. A value of 0
        ' removes the form's own limit.
        Me.ValueTextBox.MaxLength = maxCharNum  '文字数上限
    End Sub
#End Region

#Region "ボタンイベント"
    '------------------------------------------------------------------
    'ＯＫボタン押下
    '------------------------------------------------------------------
    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Confirmed = True
        EditedValue = Me.ValueTextBox.Text
        Me.Close()
    End Sub

    '------------------------------------------------------------------
    'キャンセルボタン押下
    '------------------------------------------------------------------
    Private Sub CancelButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        ' Confirmed stays False and EditedValue is not updated.
        Me.Close()
    End Sub

    '------------------------------------------------------------------
    'フォームの表示イベントでフォーカス設定
    '------------------------------------------------------------------
    Private Sub ValueEditForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ValueTextBox.Focus()
    End Sub

    Private Sub ValueTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ValueTextBox.KeyPress
        ' Enter in the text box confirms the same way the OK button does.
        If e.KeyChar = ControlChars.Cr Then
            Confirmed = True
            EditedValue = Me.ValueTextBox.Text
            Me.Close()
        End If
    End Sub
#End Region
End Class
End Namespace
