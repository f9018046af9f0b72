/*
 * Provides design-time helpers. IPDH turns a .NET Image into an OLE picture object and passes any
 * other value through unchanged. VisualDesignEditor is a modal property editor: it builds a form
 * and hands the form's window handle to the component's non-public newDesigner method. It then
 * shows the form and returns the component's VisualDesign value. While that designer handle is
 * set, resizing the form forwards the handle to exgrid.CallC.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;

namespace selrebex.EXGRIDLib
{
	/// <summary>
	/// Deriving from AxHost gives access to its protected static GetIPictureDispFromPicture.
	/// </summary>
	internal class IPDH : System.Windows.Forms.AxHost {
		public IPDH():base("") {
		}
		static public object GetIPictureDisp( Image image ) {
			return System.Windows.Forms.AxHost.GetIPictureDispFromPicture( image );
		}
		/// <summary>
		/// Only Image instances are converted; null, strings or existing picture objects come back
		/// as given.
		/// </summary>
		static public object TRYImage( object Picture ) {
			if ( Picture != null ) {
				Image img = Picture as Image;
				if ( img != null ) {
					return GetIPictureDisp( img );
				}
			}
			return Picture;
		}
	}

	internal class VisualDesignEditor : System.Drawing.Design.UITypeEditor 
	{
		public override System.Drawing.Design.UITypeEditorEditStyle GetEditStyle( System.ComponentModel.ITypeDescriptorContext context )
		{
			// Modal makes the property grid show an ellipsis button that calls EditValue.
			return System.Drawing.Design.UITypeEditorEditStyle.Modal;
		}
		public override object EditValue( System.ComponentModel.ITypeDescriptorContext context, IServiceProvider provider, object value )
		{
			object returnValue = value;

			System.Windows.Forms.Design.IWindowsFormsEditorService editorService = (System.Windows.Forms.Design.IWindowsFormsEditorService) provider.GetService( typeof( System.Windows.Forms.Design.IWindowsFormsEditorService ) );
			if( editorService != null && context.Instance != null )
			{
				System.Windows.Forms.Form dlg = null;
				try
				{
					// Cleared first so designerForm_Resize does nothing until newDesigner returns
					// a nonzero handle.
					this.DesignerHandle = IntPtr.Zero;
					dlg = new System.Windows.Forms.Form();
					dlg.Size = new System.Drawing.Size( 768, 512 );
					dlg.Resize += new EventHandler( designerForm_Resize );
					dlg.Text = "http://www.vendor.example - Visual Design page";
					// Reading dlg.Handle creates the window, so a real handle is passed.
					object[] Parameters = new object[] { dlg.Handle };
					// Reflection requires the edited component to have a non-public instance
					// method newDesigner taking a window handle. If it is absent, m is null and
					// the call throws into the catch below, which returns the original value.
					System.Reflection.MethodInfo m = context.Instance.GetType().GetMethod("newDesigner", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic );
					object r = m.Invoke( context.Instance, Parameters );
					if ( r != null )
					{
						// The cast needs r to be a boxed IntPtr; any other type throws and lands
						// in the catch.
						this.DesignerHandle = (IntPtr)(r);
						if ( this.DesignerHandle != IntPtr.Zero )
						{
							System.Reflection.PropertyInfo p = context.Instance.GetType().GetProperty( "VisualDesign", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.Public );
							if ( p != null )
							{
								// ShowDialog blocks until the form closes; only then is
								// VisualDesign read, after which it is reset to an empty string.
								editorService.ShowDialog( dlg );
								returnValue = p.GetValue( context.Instance, null );
								p.SetValue( context.Instance, "", null );
							}
						}
					}
					dlg.Resize -= new EventHandler( this.designerForm_Resize );
					dlg.Dispose();
					dlg = null;
					this.DesignerHandle = IntPtr.Zero;
				}
				catch ( Exception )
				{
					// Any failure, including an invoke or reflection error, yields the original value.
					if ( dlg != null )
						dlg.Dispose();
					return value;
				}
				return returnValue;
			}
			// Without an editor service or an edited instance, the value is returned untouched.
			return value;
		}

		private void designerForm_Resize(object sender, EventArgs e)
		{
			if ( this.DesignerHandle != IntPtr.Zero )
			{
				exgrid.CallC( 5, this.DesignerHandle, (IntPtr)0 );
			}
		}

		protected IntPtr DesignerHandle = IntPtr.Zero;
	}
}
