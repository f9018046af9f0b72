using System.Windows.Forms;
using ex;
using Xunit;

namespace Ex.Tests
{
	public class ObjectEventTemplateTests
	{
		/// <summary>
		/// A control with an event of its own nested delegate type, as the selrebex wrappers
		/// declare theirs.
		/// </summary>
		public class NotifyingButton : Button
		{
			public delegate void NotifyEventHandler(object sender, Control Source);
			public event NotifyEventHandler Notify;
			public void RaiseNotify(Control source)
			{
				if (Notify != null)
					Notify(this, source);
			}
		}

		[Fact]
		public void Handle_block_runs_when_the_event_fires_and_stops_after_detach()
		{
			using (NotifyingButton button = new NotifyingButton())
			using (Label source = new Label())
			{
				source.Text = "from source";
				ObjectEventTemplate t = new ObjectEventTemplate();
				t.AttachTemplate(button, "Width = 50\r\nhandle Notify(sender, Source)\r\n{\r\nText = Source.Text\r\n}");
				// The rest of the template is applied at once; the handle block waits for the event.
				Assert.Equal(50, button.Width);
				Assert.Equal("", button.Text);

				button.RaiseNotify(source);
				Assert.Equal("from source", button.Text);

				t.DettachTemplate();
				source.Text = "changed";
				button.RaiseNotify(source);
				Assert.Equal("from source", button.Text);
			}
		}

		[Fact]
		public void Handle_block_binds_an_event_of_a_top_level_delegate_type()
		{
			using (NotifyingButton button = new NotifyingButton())
			{
				ObjectEventTemplate t = new ObjectEventTemplate();
				t.AttachTemplate(button, "handle TextChanged(sender, e)\r\n{\r\nWidth = 77\r\n}");
				button.Text = "changed";
				Assert.Equal(77, button.Width);
			}
		}
	}
}
