''' <summary>
''' Keeps one ZenvaVex.clsPassword instance in step with the form's controls. On load, the
''' instance's initial lengths, required counts, character-class switches, sign list and black list
''' are copied into the controls. Before each check or generate click, msub_setProperty copies them
''' back, so the instance always works from what the form currently shows. A check assigns the typed
''' text to Password and reports validity only when Password reads back non-empty, while generate
''' displays gfnc_strRundomString's result.
''' </summary>
Public Class Form1

#Region "デフォルト生成部"
    ''' <summary>
    ''' Every handler reuses this single instance, so settings carry over between clicks.
    ''' </summary>
    Private m_objPassword As New ZenvaVex.clsPassword

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' とりあえず初期値をコピー
        Me.txtMaxLength.Value = Me.m_objPassword.MaxLength
        Me.txtMinLength.Value = Me.m_objPassword.MinLength
        Me.txtUpperCount.Value = Me.m_objPassword.NeedUpperCount
        Me.txtLowerCount.Value = Me.m_objPassword.NeedLowerCount
        Me.txtNumericCount.Value = Me.m_objPassword.NeedNumericCount
        Me.txtSignCount.Value = Me.m_objPassword.NeedSignCount

        Me.chkUpper.Checked = Me.m_objPassword.IsUpperUse
        Me.chkLower.Checked = Me.m_objPassword.IsLowerUse
        Me.chkNumeric.Checked = Me.m_objPassword.IsNumericUse
        Me.chkSign.Checked = Me.m_objPassword.IsSignUse

        Me.txtSignList.Text = Me.m_objPassword.SignList

        Me.txtBlackList.Text = Me.m_objPassword.BlackList

    End Sub


    Private Sub cmdCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCheck.Click

        ' Settings must be pushed before Password is assigned, so the text is judged against the
        ' current controls.
        Call msub_setProperty()
        Me.m_objPassword.Password = Me.txtCheckString.Text

        ' When Password reads back empty, no message appears.
        If Me.m_objPassword.Password.Length > 0 Then
            MsgBox("指定したパスワードは有効です。", MsgBoxStyle.Information, "パスワード判定")
        End If

    End Sub

    Private Sub msub_setProperty()

        ' 判定用プロパティセット
        Me.m_objPassword.MaxLength = Me.txtMaxLength.Value
        Me.m_objPassword.MinLength = Me.txtMinLength.Value
        Me.m_objPassword.NeedUpperCount = Me.txtUpperCount.Value
        Me.m_objPassword.NeedLowerCount = Me.txtLowerCount.Value
        Me.m_objPassword.NeedNumericCount = Me.txtNumericCount.Value
        Me.m_objPassword.NeedSignCount = Me.txtSignCount.Value

        Me.m_objPassword.IsUpperUse = Me.chkUpper.Checked
        Me.m_objPassword.IsLowerUse = Me.chkLower.Checked
        Me.m_objPassword.IsNumericUse = Me.chkNumeric.Checked
        Me.m_objPassword.IsSignUse = Me.chkSign.Checked

        Me.m_objPassword.SignList = Me.txtSignList.Text

        Me.m_objPassword.BlackList = Me.txtBlackList.Text

    End Sub

    Private Sub cmdCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreate.Click

        ' Without this step, generation would use the settings from load or from the previous
        ' click.
        Call msub_setProperty()

        MsgBox(Me.m_objPassword.gfnc_strRundomString, MsgBoxStyle.Information, "パスワード生成")

    End Sub

    Private Sub CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSign.CheckedChanged, chkNumeric.CheckedChanged, chkLower.CheckedChanged, chkUpper.CheckedChanged

        '判定条件の数字チェックにより、ラベルの文字を変更、チェックされたら【許可】、チェックなしは【禁止】
        If sender.checked Then
            sender.text = "許可"
        Else
            sender.text = "禁止"
        End If

    End Sub
#End Region

End Class
