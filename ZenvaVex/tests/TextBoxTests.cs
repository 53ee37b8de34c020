/*
 * Checks cctTextBox's key filtering, focus colours and Value. Takes feeds one character to the
 * box's key handling and reads Handled, which the box sets to reject the character. The colour
 * test places the boxes on a shown Form so that moving the focus fires Enter and Leave.
 */
using System.Drawing;
using System.Reflection;
using System.Windows.Forms;
using Xunit;
using ZenvaVex.CustomControl;

namespace ZenvaVex.Tests
{
	public class TextBoxTests
	{
		// Sends a typed character through the box's key handling; true when the box takes it.
		private static bool Takes(cctTextBox txtBox, char chrKey)
		{
			var e = new KeyPressEventArgs(chrKey);
			// OnKeyPress is protected, so it is called by reflection.
			typeof(cctTextBox).GetMethod("OnKeyPress", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(txtBox, new object[] { e });
			return !e.Handled;
		}

		[Fact]
		public void NumberBoxTakesOnlyNumbers()
		{
			var txtBox = new cctTextBox { StyleMode = cctTextBox.genm_StyleMode.smNumeric, MinValue = 0 };
			Assert.False(Takes(txtBox, 'a'));
			Assert.True(Takes(txtBox, '7'));
			// With MinValue 0, the pattern has no leading "-?", so a minus sign fails.
			Assert.False(Takes(txtBox, '-'));
			Assert.True(Takes(txtBox, '\b'));
			txtBox.MinValue = -10;
			Assert.True(Takes(txtBox, '-'));
			txtBox.Text = "1.2";
			txtBox.SelectionStart = 3;
			// The caret is at the end, so the candidate text is "1.2.", which fails; "1.25" passes
			// with MaxFigure 2.
			Assert.False(Takes(txtBox, '.'));
			Assert.True(Takes(txtBox, '5'));
			txtBox.Text = "1.25";
			txtBox.SelectionStart = 4;
			Assert.False(Takes(txtBox, '3'));
		}

		[Fact]
		public void BlackAndWhiteListsFilterTyping()
		{
			var txtBox = new cctTextBox { BlackList = "ab" };
			Assert.False(Takes(txtBox, 'a'));
			Assert.True(Takes(txtBox, 'c'));
			txtBox.WhiteList = "xyz";
			Assert.True(Takes(txtBox, 'x'));
			// 'c' is not blacklisted, but it is now outside the whitelist.
			Assert.False(Takes(txtBox, 'c'));
		}

		[Fact]
		public void FocusAndErrorColours()
		{
			var txtNumber = new cctTextBox { StyleMode = cctTextBox.genm_StyleMode.smNumeric, MaxValue = 99 };
			var txtOther = new cctTextBox { Top = 30 };
			using (var frmHost = new Form())
			{
				frmHost.Controls.AddRange(new Control[] { txtNumber, txtOther });
				frmHost.Show();
				txtNumber.Focus();
				Assert.Equal(Color.Yellow, txtNumber.BackColor);
				txtNumber.Text = "150";
				txtOther.Focus();
				// 150 is above MaxValue 99, so Leave paints the box with the default error colour.
				Assert.Equal(Color.Pink, txtNumber.BackColor);
				txtNumber.Focus();
				txtNumber.Text = "15";
				txtOther.Focus();
				Assert.Equal(SystemColors.Window, txtNumber.BackColor);
			}
		}

		[Fact]
		public void ValueOfNumberBox()
		{
			var txtBox = new cctTextBox { StyleMode = cctTextBox.genm_StyleMode.smNumeric, FormatString = "#,##0" };
			// The setter parses "1234" and formats it with "#,##0"; the getter parses the text
			// under the current culture and returns the plain number.
			txtBox.Value = "1234";
			Assert.Equal("1,234", txtBox.Text);
			Assert.Equal("1234", txtBox.Value);
			txtBox.Text = "";
			Assert.Equal("0", txtBox.Value);
		}
	}
}
