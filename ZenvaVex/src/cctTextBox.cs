using System;
using System.Drawing;
using System.Globalization;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace ZenvaVex.CustomControl
{
	public class cctTextBox : TextBox
	{
		public enum genm_StyleMode
		{
			smTextBox,
			smNumeric
		}

		private genm_StyleMode _StyleMode;
		private string _BlackList;
		private string _WhiteList;
		private string _FormatString;
		private Color _clrError;
		private Color _clrGotFocus;
		private int _MaxFigure;
		private decimal _MaxValue;
		private decimal _MinValue;
		private DateTime _MaxDate;
		private DateTime _MinDate;
		private DateTime _MaxTime;
		private DateTime _MinTime;

		public cctTextBox()
		{
			_StyleMode = genm_StyleMode.smTextBox;
			_BlackList = "";
			_WhiteList = "";
			_FormatString = "";
			_clrError = Color.Pink;
			_clrGotFocus = Color.Yellow;
			_MaxFigure = 2;
			_MaxValue = int.MaxValue;
			_MinValue = int.MinValue;
			_MaxDate = new DateTime(9999, 12, 31);
			_MinDate = new DateTime(1900, 1, 1);
			_MaxTime = new DateTime(1, 1, 1, 23, 59, 59);
			_MinTime = new DateTime(0);
		}

		protected override void OnEnter(EventArgs e)
		{
			BackColor = _clrGotFocus;
			base.OnEnter(e);
		}

		protected override void OnLeave(EventArgs e)
		{
			// Leaving the box shows whether its content passes the checks.
			if (mfnc_blnCheckValue())
			{
				ResetBackColor();
			}
			else
			{
				BackColor = _clrError;
			}
			base.OnLeave(e);
		}

		protected override void OnKeyPress(KeyPressEventArgs e)
		{
			// Control keys such as Backspace always pass.
			if (!char.IsControl(e.KeyChar) && !mfnc_blnCheckChar(e.KeyChar)) e.Handled = true;
			base.OnKeyPress(e);
		}

		private bool mfnc_blnCheckChar(char chrKey)
		{
			if (_BlackList.IndexOf(chrKey) >= 0) return false;
			if (_WhiteList.Length > 0 && _WhiteList.IndexOf(chrKey) < 0) return false;
			if (_StyleMode != genm_StyleMode.smNumeric) return true;
			// The text as it would be after the key: a minus only in front and only where
			// MinValue is below zero, digits, and one decimal point with at most MaxFigure digits.
			string strText = Text.Remove(SelectionStart, SelectionLength).Insert(SelectionStart, chrKey.ToString());
			string strPattern = "^" + (_MinValue < 0 ? "-?" : "") + "[0-9]*(\\.[0-9]{0," + _MaxFigure + "})?$";
			return Regex.IsMatch(strText, strPattern);
		}

		private bool mfnc_blnCheckValue()
		{
			if (_StyleMode != genm_StyleMode.smNumeric) return true;
			decimal decValue;
			return mfnc_blnToDecimal(Value, out decValue) && decValue >= _MinValue && decValue <= _MaxValue;
		}

		// The one rule for what counts as a number, shared by the error check and Value.
		private static bool mfnc_blnToDecimal(string strValue, out decimal decValue)
		{
			return decimal.TryParse(strValue, NumberStyles.Any, CultureInfo.CurrentCulture, out decValue);
		}

		public string Value
		{
			get
			{
				if (_StyleMode != genm_StyleMode.smNumeric) return Text;
				// An empty number box reads as 0; formatting from FormatString is dropped.
				if (Text.Length == 0) return "0";
				decimal decValue;
				if (mfnc_blnToDecimal(Text, out decValue)) return decValue.ToString();
				return Text;
			}
			set
			{
				decimal decValue;
				if (_FormatString.Length > 0 && mfnc_blnToDecimal(value, out decValue))
				{
					Text = decValue.ToString(_FormatString);
				}
				else
				{
					Text = value;
				}
			}
		}

		public genm_StyleMode StyleMode
		{
			get { return _StyleMode; }
			set { _StyleMode = value; }
		}

		public string BlackList
		{
			get { return _BlackList; }
			set { _BlackList = value; }
		}

		public string WhiteList
		{
			get { return _WhiteList; }
			set { _WhiteList = value; }
		}

		public string FormatString
		{
			get { return _FormatString; }
			set { _FormatString = value; }
		}

		public Color clrError
		{
			get { return _clrError; }
			set { _clrError = value; }
		}

		public Color clrGotFocus
		{
			get { return _clrGotFocus; }
			set { _clrGotFocus = value; }
		}

		public int MaxFigure
		{
			get { return _MaxFigure; }
			set { _MaxFigure = value; }
		}

		public decimal MaxValue
		{
			get { return _MaxValue; }
			set { _MaxValue = value; }
		}

		public decimal MinValue
		{
			get { return _MinValue; }
			set { _MinValue = value; }
		}

		/// <summary>
		/// The date and time limits only hold their values; no style of the box reads them.
		/// </summary>
		public DateTime MaxDate
		{
			get { return _MaxDate; }
			set { _MaxDate = value; }
		}

		public DateTime MinDate
		{
			get { return _MinDate; }
			set { _MinDate = value; }
		}

		public DateTime MaxTime
		{
			get { return _MaxTime; }
			set { _MaxTime = value; }
		}

		public DateTime MinTime
		{
			get { return _MinTime; }
			set { _MinTime = value; }
		}
	}
}
