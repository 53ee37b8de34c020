using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace ZenvaVex.Tests
{
	// Test helper: closes every message box that opens during an action and returns each box's
	// caption and text. Under Mono a box is a MessageBoxForm whose text sits in msgbox_text.
	static class MsgBoxes
	{
		public static List<string[]> During(Action action)
		{
			var seen = new List<string[]>();
			var timer = new Timer { Interval = 50 };
			timer.Tick += (sender, e) =>
			{
				foreach (Form form in Application.OpenForms.Cast<Form>().Where(f => f.GetType().Name == "MessageBoxForm").ToList())
				{
					var text = form.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form);
					seen.Add(new[] { form.Text, (string)text });
					form.Close();
				}
			};
			timer.Start();
			try { action(); }
			finally { timer.Dispose(); }
			return seen;
		}
	}
}
