/*
 * Holds a password policy and uses it both to generate random strings and to validate passwords.
 * The policy covers length bounds, required counts per category, on/off flags per category, the
 * character lists and a blacklist. Generation takes positions from a shared cryptographic source
 * through rejection sampling. It first fills the required counts in a random category order, then
 * pads from a pool of every enabled category. Validation and the numeric setters report failures
 * in a message box. Each numeric setter writes the new value first, runs the figure check, and
 * restores the old value if the check rejects it.
 */
using System;
using System.Security.Cryptography;
using Microsoft.VisualBasic;

namespace ZenvaVex
{
	public class clsPassword
	{
		/// <summary>
		/// Title shown on every message box this class raises.
		/// </summary>
		private const string mcst_strProgramName = "パスワードポリシー指定";

		/// <summary>
		/// Static, so every instance shares one generator; only mfnc_intRandom reads from it.
		/// </summary>
		private static readonly RandomNumberGenerator mobj_Random = RandomNumberGenerator.Create();

		private string _Password;
		private int _MaxLength;
		private int _MinLength;
		private int _NumericCount;
		private int _UpperCount;
		private int _LowerCount;
		private int _SignCount;
		private bool _IsNumeric;
		private bool _IsUpper;
		private bool _IsLower;
		private bool _IsSign;
		private string _NumericList;
		private string _UpperList;
		private string _LowerList;
		private string _SignList;
		/// <summary>
		/// Characters stripped from every generation list and reported by the policy check when a
		/// password contains them.
		/// </summary>
		private string _BlackList;

		public clsPassword()
		{
			// Defaults: length 6 to 8, no required counts, all four categories enabled.
			_MaxLength = 8;
			_MinLength = 6;
			_NumericCount = 0;
			_UpperCount = 0;
			_LowerCount = 0;
			_SignCount = 0;
			_IsNumeric = true;
			_IsUpper = true;
			_IsLower = true;
			_IsSign = true;
			_NumericList = "0123456789";
			_UpperList = "ABCDEFGHIJKLMNOPQRSTUVWXYZ";
			_LowerList = "abcdefghijklmnopqrstuvwxyz";
			_SignList = "-+/_";
			_BlackList = "ｱｲｳｴｵｧｨｩｪｫｶｷｸｹｺｻｼｽｾｿﾀﾁﾂﾃﾄｯﾅﾆﾇﾈﾉﾊﾋﾌﾍﾎﾏﾐﾑﾒﾓﾔﾕﾖｬｭｮﾗﾘﾙﾚﾛﾜｦﾝﾞﾟｰ";
		}

		public string gfnc_strRundomString()
		{
			int intLower, intNumeric, intSign, intUpper;
			string strPool, strLowerChars, strNumericChars;
			string strResult = "";

			// Each list is filtered before drawing. If filtering empties a list while its count is
			// positive, Mid returns an empty string, so that count is used up without adding a
			// character.
			strNumericChars = mfnc_strLeave(_NumericList, _BlackList);
			string strSignChars;
			string strUpperChars = mfnc_strLeave(_UpperList, _BlackList);
			strLowerChars = mfnc_strLeave(_LowerList, _BlackList);
			strSignChars = mfnc_strLeave(_SignList, _BlackList);
			// A category that is switched off adds nothing, and a count below zero never counts down
			// to zero, so neither is waited for.
			intNumeric = _IsNumeric ? Math.Max(_NumericCount, 0) : 0;
			intUpper = _IsUpper ? Math.Max(_UpperCount, 0) : 0;
			intLower = _IsLower ? Math.Max(_LowerCount, 0) : 0;
			intSign = _IsSign ? Math.Max(_SignCount, 0) : 0;
			// Stops once the result reaches MaxLength or every required count is used up.
			while (!(strResult.Length == _MaxLength || checked(intUpper + intLower + intNumeric + intSign) == 0))
			{
				// Each pass picks one of four categories with equal chance, and a pick with
				// nothing left adds nothing. The required characters therefore come out in random
				// order; with Upper 1 and Numeric 2 one result could begin "7Q3".
				switch (mfnc_intRandom(4))
				{
					case 0:
						if (_IsUpper && strResult.Length < _MaxLength && intUpper > 0)
						{
							// Strings.Mid is 1-based, so the +1 maps a draw of 0..Length-1 onto a
							// valid position.
							strResult += Strings.Mid(strUpperChars, mfnc_intRandom(strUpperChars.Length) + 1, 1);
							if (intUpper > 0) intUpper--;
						}
						break;
					case 1:
						if (_IsLower && strResult.Length < _MaxLength && intLower > 0)
						{
							strResult += Strings.Mid(strLowerChars, mfnc_intRandom(strLowerChars.Length) + 1, 1);
							if (intLower > 0) intLower--;
						}
						break;
					case 2:
						if (_IsNumeric && strResult.Length < _MaxLength && intNumeric > 0)
						{
							strResult += Strings.Mid(strNumericChars, mfnc_intRandom(strNumericChars.Length) + 1, 1);
							if (intNumeric > 0) intNumeric--;
						}
						break;
					case 3:
						if (_IsSign && strResult.Length < _MaxLength && intSign > 0)
						{
							strResult += Strings.Mid(strSignChars, mfnc_intRandom(strSignChars.Length) + 1, 1);
							if (intSign > 0) intSign--;
						}
						break;
				}
			}
			// Padding draws uniformly over the joined lists, so longer lists dominate. With the
			// defaults the pool is 26+26+10+4 = 66 characters, and a sign is picked 4 times in 66.
			strPool = "";
			if (_IsUpper) strPool += strUpperChars;
			if (_IsLower) strPool += strLowerChars;
			if (_IsNumeric) strPool += strNumericChars;
			if (_IsSign) strPool += strSignChars;
			// Pads with characters from every enabled category up to MaxLength, so generated
			// passwords have exactly MaxLength characters. If every category is disabled or
			// blacklisted the pool is empty and padding stops with what could be made.
			while (strPool.Length > 0 && strResult.Length != _MaxLength)
			{
				strResult += Strings.Mid(strPool, mfnc_intRandom(strPool.Length) + 1, 1);
			}
			return strResult;
		}

		private int mfnc_intRandom(int maxValue)
		{
			// A zero or negative range returns 0 without drawing; callers pass an empty list's
			// length here.
			if (maxValue <= 0) return 0;
			byte[] bytes = new byte[4];
			// limit is the largest multiple of maxValue not above uint.MaxValue, and draws at or
			// above it are redrawn so every remainder is equally likely. For maxValue 10,
			// uint.MaxValue % 10 is 5, so limit is 4294967290 and the top six values are rejected.
			uint limit = uint.MaxValue - (uint.MaxValue % (uint)maxValue);
			uint value;
			do
			{
				mobj_Random.GetBytes(bytes);
				value = BitConverter.ToUInt32(bytes, 0);
			} while (value >= limit);
			return (int)(value % (uint)maxValue);
		}

		private bool mfnc_blnCheckPolicy(string strPassword)
		{
			int intSign;
			int intNumeric;
			int intLower;
			int intUpper;
			string strBlack;
			string strWide;
			string strMessage;
			bool blnResult = false;
			// Every rule is checked and its message appended, so one failed call reports all
			// problems together.
			strWide = mfnc_strCheckWide(strPassword);
			strBlack = mfnc_strBlackList(strPassword);
			intNumeric = mfnc_intCharsCount(strPassword, _NumericList);
			intUpper = mfnc_intCharsCount(strPassword, _UpperList);
			intLower = mfnc_intCharsCount(strPassword, _LowerList);
			// Signs are counted by subtraction, so anything outside the numeric, upper and lower
			// lists counts as a sign, including spaces, blacklisted and full-width characters. For
			// "Ab1 x", 5 - 1 - 1 - 2 = 1 sign.
			intSign = strPassword.Length - intNumeric - intUpper - intLower;
			strMessage = "";
			// InStr is 1-based, so a result above 0 means a space was found.
			if (Strings.InStr(strPassword, " ", CompareMethod.Binary) > 0) strMessage = strMessage + "・スペース";
			if (intNumeric > 0 && _IsNumeric == false) strMessage = strMessage + "・数字";
			if (intUpper > 0 && _IsUpper == false) strMessage = strMessage + "・大文字";
			if (intLower > 0 && _IsLower == false) strMessage = strMessage + "・小文字";
			if (intSign > 0 && _IsSign == false) strMessage = strMessage + "・記号";
			// Each item is appended with a one-character separator in front; Mid from position 2
			// drops the first one before the suffix is added.
			if (strMessage.Length > 0) strMessage = Strings.Mid(strMessage, 2) + " は使用できません" + "\r\n";
			if (strPassword.Length < _MinLength) strMessage = strMessage + "パスワードの文字数が最小桁数を下回っています。" + "\r\n";
			if (strPassword.Length > _MaxLength) strMessage = strMessage + "パスワードの文字数が最大桁数を上回っています。" + "\r\n";
			if (strBlack.Length > 0) strMessage = strMessage + "ブラックリストに登録された【 " + strBlack + " 】は使用できません" + "\r\n";
			if (strWide.Length > 0) strMessage = strMessage + "全角文字【 " + strWide + " 】は使用できません" + "\r\n";
			// These compare against the stored counts whatever the use flags say.
			if (intNumeric < _NumericCount) strMessage = strMessage + "数字の桁数が不足しています。" + "\r\n";
			if (intUpper < _UpperCount) strMessage = strMessage + "大文字の桁数が不足しています。" + "\r\n";
			if (intLower < _LowerCount) strMessage = strMessage + "小文字の桁数が不足しています。" + "\r\n";
			if (intSign < _SignCount) strMessage = strMessage + "記号の桁数が不足しています。" + "\r\n";
			if (strMessage.Length == 0)
			{
				blnResult = true;
			}
			else
			{
				// Reached only when at least one rule failed; the lines are joined with CRLF.
				Interaction.MsgBox(strMessage, MsgBoxStyle.Critical, mcst_strProgramName);
			}

			return blnResult;
		}

		/// <summary>
		/// Returns each blacklisted character found in strValue once, comma-separated and in
		/// blacklist order. It returns an empty string when none are found, because Mid from 2
		/// removes the leading comma.
		/// </summary>
		private string mfnc_strBlackList(string strValue)
		{
			string strFound = "";
			string strChar = "";
			for (int intIndex = 1; intIndex <= _BlackList.Length; intIndex++)
			{
				strChar = Strings.Mid(_BlackList, intIndex, 1);
				if (mfnc_intCharCount(strValue, strChar) > 0) strFound = strFound + "," + strChar;
			}
			return Strings.Mid(strFound, 2);
		}

		/// <summary>
		/// Sums the occurrences of each check character, so a character listed twice in
		/// strCheckChars is counted twice.
		/// </summary>
		private int mfnc_intCharsCount(string strValue, string strCheckChars)
		{
			int intCount = 0;
			for (int intIndex = 1; intIndex <= strCheckChars.Length; intIndex++)
			{
				intCount = intCount + mfnc_intCharCount(strValue, Strings.Mid(strCheckChars, intIndex, 1));
			}
			return intCount;
		}

		private int mfnc_intCharCount(string strValue, string strCheckChar)
		{
			int intCount = 0;
			for (int intIndex = 1; intIndex <= strValue.Length; intIndex++)
			{
				if (Strings.Mid(strValue, intIndex, 1) == strCheckChar)
				{
					intCount++;
				}
			}
			return intCount;
		}

		private string mfnc_strCheckWide(string strValue)
		{
			string strFound = "";
			string strChar;
			for (int intIndex = 1; intIndex <= strValue.Length; intIndex++)
			{
				strChar = Strings.Mid(strValue, intIndex, 1);
				// A character whose Shift_JIS encoding takes 2 bytes is reported as full-width.
				if (LenB(strChar) == 2) strFound = strFound + "," + strChar;
			}
			return Strings.Mid(strFound, 2);
		}

		private int LenB(string stTarget)
		{
			// VB の Len() との違いは、
			// 指定した文字列を Shift_JIS 環境でのバイト数で数える点です。

			// 上記を踏まえて、Shift_JIS のバイト数で返す
			return System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(stTarget);
		}

		/// <summary>
		/// Removes every occurrence of each character of strLeave, e.g. ("0123", "13") gives "02".
		/// </summary>
		private string mfnc_strLeave(string strValue, string strLeave)
		{
			string strResult = strValue;
			for (int intIndex = 1; intIndex <= strLeave.Length; intIndex++)
			{
				strResult = strResult.Replace(Strings.Mid(strLeave, intIndex, 1), "");
			}
			return strResult;
		}

		private bool mfnc_blnCheckFigure()
		{
			bool blnResult = false;
			string strMessage = "";
			// Conditions are tried in order and only the first failure is reported. Under checked,
			// an overflowing sum throws OverflowException instead of wrapping.
			if (_MaxLength < checked(_NumericCount + _UpperCount + _LowerCount + _SignCount))
			{
				strMessage = "指定した条件の桁数の合計が最大桁数を超えています。";
				Interaction.MsgBox(strMessage, MsgBoxStyle.Critical, mcst_strProgramName);
			}
			else if (_MaxLength < _MinLength)
			{
				strMessage = "最小桁数が最大桁数を超えています。";
				Interaction.MsgBox(strMessage, MsgBoxStyle.Critical, mcst_strProgramName);
			}
			else if (_MinLength <= 0)
			{
				strMessage = "最小桁数が 0 以下です。";
				Interaction.MsgBox(strMessage, MsgBoxStyle.Critical, mcst_strProgramName);
			}
			else
			{
				blnResult = true;
			}
			return blnResult;
		}

		public string Password
		{
			get { return _Password; }
			set
			{
				// A rejected value clears the stored password rather than keeping the previous
				// one.
				if (mfnc_blnCheckPolicy(value))
				{
					_Password = value;
				}
				else
				{
					_Password = "";
				}
			}
		}

		public int MaxLength
		{
			get { return _MaxLength; }
			set
			{
				// The value is assigned before the check because mfnc_blnCheckFigure reads the
				// fields, and it is restored after the message box on failure.
				int intOld = _MaxLength;
				_MaxLength = value;
				if (mfnc_blnCheckFigure() == false) _MaxLength = intOld;
			}
		}

		public int MinLength
		{
			get { return _MinLength; }
			set
			{
				int intOld = _MinLength;
				_MinLength = value;
				if (mfnc_blnCheckFigure() == false) _MinLength = intOld;
			}
		}

		public int NeedNumericCount
		{
			get { return _NumericCount; }
			set
			{
				// A negative count lowers the sum, so the figure check accepts it; generation
				// treats it as zero through Math.Max.
				int intOld = _NumericCount;
				_NumericCount = value;
				if (mfnc_blnCheckFigure() == false) _NumericCount = intOld;
			}
		}

		public int NeedUpperCount
		{
			get { return _UpperCount; }
			set
			{
				int intOld = _UpperCount;
				_UpperCount = value;
				if (mfnc_blnCheckFigure() == false) _UpperCount = intOld;
			}
		}

		public int NeedLowerCount
		{
			get { return _LowerCount; }
			set
			{
				int intOld = _LowerCount;
				_LowerCount = value;
				if (mfnc_blnCheckFigure() == false) _LowerCount = intOld;
			}
		}

		public int NeedSignCount
		{
			get { return _SignCount; }
			set
			{
				int intOld = _SignCount;
				_SignCount = value;
				if (mfnc_blnCheckFigure() == false) _SignCount = intOld;
			}
		}

		public bool IsNumericUse
		{
			get { return _IsNumeric; }
			// The flags change without any check and take effect on the next generation or
			// validation.
			set { _IsNumeric = value; }
		}

		public bool IsUpperUse
		{
			get { return _IsUpper; }
			set { _IsUpper = value; }
		}

		public bool IsLowerUse
		{
			get { return _IsLower; }
			set { _IsLower = value; }
		}

		public bool IsSignUse
		{
			get { return _IsSign; }
			set { _IsSign = value; }
		}

		public string SignList
		{
			get { return _SignList; }
			// Only generation reads this list, because the policy check counts signs by
			// subtraction.
			set { _SignList = value; }
		}

		public string BlackList
		{
			get { return _BlackList; }
			// Affects both generation filtering and the blacklist report of the policy check.
			set { _BlackList = value; }
		}
	}
}
