Imports System.Windows.Forms
Imports Xunit

Public Class Form1Tests

    ''' <summary>
    ''' A password that passes the default policy: eight characters, so within the minimum of 6 and
    ''' the maximum of 8, with letters, digits and '-' from the default sign list.
    ''' </summary>
    Private Const mcst_strValid As String = "Abc123-x"

    ''' <summary>
    ''' Opens Form1 as the program does, so Form1_Load runs, and hands it to the test.
    ''' </summary>
    Private Sub msub_WithForm(ByVal test As Action(Of Control.ControlCollection))
        ' Using disposes the form when the test ends, so each test starts from a fresh Form1 with
        ' its defaults.
        Using frmMain As New dbgPassword.Form1
            frmMain.Show()
            ' The string indexer looks up controls by name among the form's direct children, so
            ' these tests depend on the controls sitting directly on the form.
            test(frmMain.Controls)
        End Using
    End Sub

    Private Function mfnc_Click(ByVal controls As Control.ControlCollection, ByVal strButton As String) As List(Of String())
        ' MsgBoxes.During closes each box the click opens, because a modal box would otherwise
        ' keep PerformClick from returning; each entry is a caption and text pair.
        Return MsgBoxes.During(Sub() CType(controls(strButton), Button).PerformClick())
    End Function

    <Fact>
    Public Sub StartShowsPolicyDefaults()
        msub_WithForm(
            Sub(controls)
                ' Select keeps the order of the names, so each default lines up with its box:
                ' maximum 8, minimum 6, and every per-category required count 0.
                Assert.Equal({"8", "6", "0", "0", "0", "0"},
                             {"txtMaxLength", "txtMinLength", "txtUpperCount", "txtLowerCount", "txtNumericCount", "txtSignCount"}.Select(Function(n) controls(n).Text))
                ' Every category starts allowed, with its checkbox ticked.
                For Each strName In {"chkUpper", "chkLower", "chkNumeric", "chkSign"}
                    Assert.True(CType(controls(strName), CheckBox).Checked)
                    Assert.Equal("許可", controls(strName).Text)
                Next
                Assert.Equal("-+/_", controls("txtSignList").Text)
                Assert.Equal("ｱｲｳｴｵｧｨｩｪｫｶｷｸｹｺｻｼｽｾｿﾀﾁﾂﾃﾄｯﾅﾆﾇﾈﾉﾊﾋﾌﾍﾎﾏﾐﾑﾒﾓﾔﾕﾖｬｭｮﾗﾘﾙﾚﾛﾜｦﾝﾞﾟｰ", controls("txtBlackList").Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub CheckReportsValidOrEveryProblem()
        msub_WithForm(
            Sub(controls)
                controls("txtCheckString").Text = mcst_strValid
                ' Single also asserts that a valid password yields exactly one box.
                Assert.Equal({"パスワード判定", "指定したパスワードは有効です。"}, mfnc_Click(controls, "cmdCheck").Single())

                controls("txtCheckString").Text = "ab c"
                controls("txtUpperCount").Text = "1"
                Dim boxes = mfnc_Click(controls, "cmdCheck")
                Assert.Equal("パスワードポリシー指定", boxes.Single()(0))
                Assert.Equal("スペース は使用できません" & vbCrLf &
                             "パスワードの文字数が最小桁数を下回っています。" & vbCrLf &
                             "大文字の桁数が不足しています。" & vbCrLf, boxes.Single()(1))
            End Sub)
    End Sub

    <Fact>
    Public Sub CreateShowsPasswordForSettings()
        msub_WithForm(
            Sub(controls)
                ' Two upper-case letters plus two digits fit within the default length of 8.
                controls("txtUpperCount").Text = "2"
                controls("txtNumericCount").Text = "2"
                ' A category set to 禁止 is left out even where a count is required of it.
                controls("txtSignCount").Text = "1"
                CType(controls("chkSign"), CheckBox).Checked = False
                Dim box = mfnc_Click(controls, "cmdCreate").Single()
                Assert.Equal("パスワード生成", box(0))
                Dim strResult = box(1)
                Assert.Equal(8, strResult.Length)
                Assert.True(strResult.Count(AddressOf Char.IsUpper) >= 2, strResult)
                Assert.True(strResult.Count(AddressOf Char.IsDigit) >= 2, strResult)
                ' With signs forbidden, the sign count of 1 is ignored, so only letters and digits
                ' appear.
                Assert.True(strResult.All(AddressOf Char.IsLetterOrDigit), strResult)
                Assert.DoesNotContain(strResult, Function(c) controls("txtBlackList").Text.Contains(c))
            End Sub)
    End Sub

    <Theory>
    <InlineData("txtMinLength", "9", "最小桁数が最大桁数を超えています。")>
    <InlineData("txtMinLength", "0", "最小桁数が 0 以下です。")>
    <InlineData("txtUpperCount", "9", "指定した条件の桁数の合計が最大桁数を超えています。")>
    Public Sub SettingsAreCheckedWhenApplied(ByVal strBox As String, ByVal strValue As String, ByVal strMessage As String)
        msub_WithForm(
            Sub(controls)
                controls("txtCheckString").Text = mcst_strValid
                ' Each case breaks one limit: a minimum of 9 above the maximum of 8, a minimum of
                ' 0, or counts totalling 9 above 8. The refusal box comes before the verdict box.
                controls(strBox).Text = strValue
                ' The refused setting keeps its old value, so the same password still passes.
                Assert.Equal({({"パスワードポリシー指定", strMessage}), ({"パスワード判定", "指定したパスワードは有効です。"})},
                             mfnc_Click(controls, "cmdCheck"))
            End Sub)
    End Sub

    <Fact>
    Public Sub UntickedCategoryIsRefused()
        msub_WithForm(
            Sub(controls)
                Dim chkUpper = CType(controls("chkUpper"), CheckBox)
                ' Unticking relabels the box, and the valid password is then refused only for its
                ' upper-case 'A'.
                chkUpper.Checked = False
                Assert.Equal("禁止", chkUpper.Text)
                controls("txtCheckString").Text = mcst_strValid
                Assert.Equal({"パスワードポリシー指定", "大文字 は使用できません" & vbCrLf}, mfnc_Click(controls, "cmdCheck").Single())
                ' Ticking again restores the allowed label.
                chkUpper.Checked = True
                Assert.Equal("許可", chkUpper.Text)
            End Sub)
    End Sub

End Class
