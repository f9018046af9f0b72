/*
 * Checks ObjectTemplate, which applies a script in its Template property to the object it wraps.
 * The script can set properties, take RGB colours, call methods, declare variables with dim, build
 * objects with createobject and run a block of lines on a variable. Each script line ends in \r\n.
 * Failures are reported through TemplateError and TemplateException; with TemplateThrowError set,
 * they are thrown instead.
 */
using System.Drawing;
using System.Windows.Forms;
using ex;
using Xunit;

namespace Ex.Tests
{
	public class ObjectTemplateTests
	{
		/// <summary>
		/// An assembly-qualified type name, the form in which the tests hand a type to
		/// createobject.
		/// </summary>
		const string LabelType = "System.Windows.Forms.Label, System.Windows.Forms, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089";

		[Fact]
		public void Template_sets_properties_and_calls_methods_on_a_control()
		{
			using (Panel panel = new Panel())
			{
				ObjectTemplate t = new ObjectTemplate(panel);
				t.Template = "Text = \"Saved\"\r\nWidth = 120\r\nBackColor = RGB(255,0,0)\r\nHide()";
				Assert.True(t.TemplateError == 0, t.TemplateException);
				Assert.Equal("Saved", panel.Text);
				Assert.Equal(120, panel.Width);
				Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb(), panel.BackColor.ToArgb());
				Assert.False(panel.Visible);
			}
		}

		[Fact]
		public void Dim_variable_holds_a_created_object_for_a_block_and_a_call()
		{
			using (Panel panel = new Panel())
			{
				ObjectTemplate t = new ObjectTemplate(panel);
				// The block l{...} applies its lines to the label held in l, and w is read inside
				// the block.
				t.Template = "dim l, w\r\nl = createobject(\"" + LabelType + "\")\r\nw = 77\r\nl{Text = \"inner\"\r\nWidth = w}\r\nControls.Add(l)";
				Assert.True(t.TemplateError == 0, t.TemplateException);
				Label label = Assert.IsType<Label>(Assert.Single(panel.Controls));
				Assert.Equal("inner", label.Text);
				Assert.Equal(77, label.Width);
				Assert.Same(label, t.getVariable("l"));
			}
		}

		[Fact]
		public void Unknown_member_reports_its_HResult()
		{
			using (Button button = new Button())
			{
				ObjectTemplate t = new ObjectTemplate(button);
				t.Template = "NoSuchMember = 1\r\nText = \"after\"";
				// unchecked is needed because 0x80020006 is above int.MaxValue and must wrap to a
				// negative int to match TemplateError.
				Assert.Equal(unchecked((int)0x80020006), t.TemplateError);
				Assert.Contains("Unknown property / method / identifer / variable", t.TemplateException);
				// Without TemplateThrowError the template goes on after the failing line.
				Assert.Equal("after", button.Text);

				// With TemplateThrowError set, the same unknown member throws instead, and the
				// message names the member.
				t.TemplateThrowError = true;
				System.Exception e = Assert.ThrowsAny<System.Exception>(() => t.Template = "NoSuchMember = 1");
				Assert.Contains("NoSuchMember", e.Message);
			}
		}
	}
}
