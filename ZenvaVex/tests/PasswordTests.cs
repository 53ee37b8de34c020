/*
 * Tests clsPassword through its property setters and its generator, using MsgBoxes.During to close
 * and record each message box an assignment raises. A broken password rule must raise exactly one
 * box with the policy caption, and must leave Password empty. An invalid setting must raise one
 * box and keep the old value. The generator is checked against its required counts and blacklist
 * over repeated tries, and any settings that could loop forever are run on a task with a time
 * limit.
 */
using System.Linq;
using System.Threading.Tasks;
using Xunit;

namespace ZenvaVex.Tests
{
	public class PasswordTests
	{
		[Theory]
		[InlineData(null, "ab cdef", "スペース は使用できません")]
		[InlineData(null, "abc", "パスワードの文字数が最小桁数を下回っています。")]
		[InlineData(null, "abcdefghi", "パスワードの文字数が最大桁数を上回っています。")]
		[InlineData(null, "abｱcｲde", "ブラックリストに登録された【 ｱ,ｲ 】は使用できません")]
		[InlineData(null, "abあcdeい", "全角文字【 あ,い 】は使用できません")]
		[InlineData("NeedNumericCount", "abcdef", "数字の桁数が不足しています。")]
		[InlineData("NeedUpperCount", "abcdef", "大文字の桁数が不足しています。")]
		[InlineData("NeedLowerCount", "ABCDEF", "小文字の桁数が不足しています。")]
		[InlineData("NeedSignCount", "abcdef", "記号の桁数が不足しています。")]
		public void BrokenRuleIsReportedAndClearsPassword(string strNeedCount, string strPassword, string strExpected)
		{
			var objPassword = new clsPassword();
			// Gives Password an earlier value, so the final empty check tests the rejected
			// assignment rather than a fresh object.
			objPassword.Password = "Abc123-x";
			// Sets the named required-count property to 1 by reflection, so one theory covers four
			// rules; each sample password lacks that category, e.g. "abcdef" has no digit.
			if (strNeedCount != null) typeof(clsPassword).GetProperty(strNeedCount).SetValue(objPassword, 1);
			var boxes = MsgBoxes.During(() => objPassword.Password = strPassword);
			Assert.Single(boxes);
			Assert.Equal("パスワードポリシー指定", boxes[0][0]);
			Assert.Contains(strExpected, boxes[0][1]);
			Assert.Equal("", objPassword.Password);
		}

		[Fact]
		public void ForbiddenCategoriesAreJoinedInOneLine()
		{
			// With all four categories switched off, the messages are expected to be joined into a
			// single line, followed by a line break.
			var objPassword = new clsPassword { IsNumericUse = false, IsUpperUse = false, IsLowerUse = false, IsSignUse = false };
			var boxes = MsgBoxes.During(() => objPassword.Password = "aB1-xyz");
			Assert.StartsWith("数字・大文字・小文字・記号 は使用できません\r\n", boxes.Single()[1]);
		}

		[Theory]
		[InlineData("MaxLength", 5, "最小桁数が最大桁数を超えています。")]
		[InlineData("MinLength", 9, "最小桁数が最大桁数を超えています。")]
		[InlineData("MinLength", 0, "最小桁数が 0 以下です。")]
		[InlineData("NeedNumericCount", 9, "指定した条件の桁数の合計が最大桁数を超えています。")]
		[InlineData("NeedUpperCount", 9, "指定した条件の桁数の合計が最大桁数を超えています。")]
		[InlineData("NeedLowerCount", 9, "指定した条件の桁数の合計が最大桁数を超えています。")]
		[InlineData("NeedSignCount", 9, "指定した条件の桁数の合計が最大桁数を超えています。")]
		public void InvalidSettingIsReportedAndRolledBack(string strProperty, int intValue, string strExpected)
		{
			var objPassword = new clsPassword();
			var objProperty = typeof(clsPassword).GetProperty(strProperty);
			// Reads the value before the bad assignment so it can be compared once the setter has
			// rejected it.
			object objOld = objProperty.GetValue(objPassword);
			var boxes = MsgBoxes.During(() => objProperty.SetValue(objPassword, intValue));
			Assert.Equal(new[] { "パスワードポリシー指定", strExpected }, boxes.Single());
			Assert.Equal(objOld, objProperty.GetValue(objPassword));
		}

		[Fact]
		public void GeneratedPasswordMeetsCountsWithoutBlacklistedCharacters()
		{
			// Signs are counted from "+/_" because "-" is blacklisted here; the loop repeats
			// because the output is random.
			var objPassword = new clsPassword { NeedNumericCount = 2, NeedUpperCount = 2, NeedSignCount = 1, BlackList = "0O1l-" };
			for (int intTry = 0; intTry < 50; intTry++)
			{
				string strResult = objPassword.gfnc_strRundomString();
				Assert.Equal(8, strResult.Length);
				Assert.True(strResult.Count(char.IsDigit) >= 2, strResult);
				Assert.True(strResult.Count(char.IsUpper) >= 2, strResult);
				Assert.True(strResult.Count(c => "+/_".Contains(c)) >= 1, strResult);
				Assert.DoesNotContain(strResult, c => "0O1l-".Contains(c));
			}
		}

		private static string GenerateWithin5Seconds(clsPassword objPassword)
		{
			// The work runs on a task so that a generator that never returns fails the test after
			// 5000 ms instead of stalling the whole run; Result is read only after Wait has
			// succeeded.
			var task = Task.Run(() => objPassword.gfnc_strRundomString());
			Assert.True(task.Wait(5000), "生成 did not return");
			return task.Result;
		}

		[Fact]
		public void SwitchedOffCategoryWithRequiredCountDoesNotHang()
		{
			// A count is required for a category that is switched off; the result must still be 8
			// characters long, with no uppercase letter.
			var objPassword = new clsPassword { NeedUpperCount = 1, IsUpperUse = false };
			string strResult = GenerateWithin5Seconds(objPassword);
			Assert.Equal(8, strResult.Length);
			Assert.DoesNotContain(strResult, char.IsUpper);
		}

		[Fact]
		public void NegativeRequiredCountDoesNotHang()
		{
			var objPassword = new clsPassword { NeedSignCount = -1 };
			Assert.Equal(8, GenerateWithin5Seconds(objPassword).Length);
		}

		[Fact]
		public void EmptyPoolDoesNotHang()
		{
			var objPassword = new clsPassword { IsNumericUse = false, IsUpperUse = false, IsLowerUse = false, IsSignUse = false };
			// With no category allowed, the expected result is an empty string rather than an
			// endless search.
			Assert.Equal("", GenerateWithin5Seconds(objPassword));
		}
	}
}
