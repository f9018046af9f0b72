/*
 * Property editor that opens a modal form in which the edited object hosts its visual designer,
 * and then returns the object's VisualDesign value. The edited object needs a private instance
 * method newDesigner that takes a window handle and returns an IntPtr, plus a public VisualDesign
 * property. While the returned handle is kept in DesignerHandle, each resize of the form is
 * forwarded through expivot.CallC.
 */
using System;
using System.ComponentModel;
using System.Drawing.Design;

namespace selrebex
{
	namespace EXPIVOTLib
	{

        internal class VisualDesignEditor : UITypeEditor
		{
            protected IntPtr DesignerHandle = IntPtr.Zero;

			public override UITypeEditorEditStyle GetEditStyle(System.ComponentModel.ITypeDescriptorContext context)
			{
				return UITypeEditorEditStyle.Modal;				
			}
        
			public override object EditValue(System.ComponentModel.ITypeDescriptorContext context, System.IServiceProvider provider, object value)
			{
				object ret = value;
				
				System.Windows.Forms.Design.IWindowsFormsEditorService editorService = (System.Windows.Forms.Design.IWindowsFormsEditorService) provider.GetService(typeof(System.Windows.Forms.Design.IWindowsFormsEditorService));
				// Without an editor service or an edited instance, the value comes back unchanged.
				if (editorService != null && context.Instance != null)
				{
					System.Windows.Forms.Form designerForm = null;
					try
					{
                        DesignerHandle = IntPtr.Zero;
                    
						designerForm = new System.Windows.Forms.Form();
                        designerForm.Size = new System.Drawing.Size(768, 512);
                        // Size is set before the handler is attached, so the initial sizing is not
                        // forwarded.
                        designerForm.Resize += new EventHandler(designerForm_Resize);

						designerForm.Text = "http://www.selrebex.example - Visual Design page";
	    
						Object [] args = new Object[1];
						// Reading Handle creates the form's window if needed; that handle is the
						// only argument passed to newDesigner.
						args[0] = designerForm.Handle;
						System.Reflection.MethodInfo MethodName = context.Instance.GetType().GetMethod("newDesigner", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance );
						Object objResult = MethodName.Invoke(context.Instance, args);
						if (objResult != null)
						{
							// A result that is not a boxed IntPtr throws here and lands in the
							// catch block.
							DesignerHandle = (IntPtr)objResult;
							if (DesignerHandle != IntPtr.Zero)
							{
								System.Reflection.PropertyInfo propertyInfo = context.Instance.GetType().GetProperty("VisualDesign", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.Public);
								if (propertyInfo != null)
								{												
									editorService.ShowDialog( designerForm );										
	            
									// The value returned by the edit is read before VisualDesign
									// is reset to an empty string on the instance.
									ret = propertyInfo.GetValue(context.Instance, null);
	
									propertyInfo.SetValue(context.Instance, "", null);
								}
							}	
						}
		
						designerForm.Resize -= new EventHandler(designerForm_Resize);

  						designerForm.Dispose();
  						// Nulling the reference stops the finally block from disposing the form a
  						// second time.
  						designerForm = null;
						
						DesignerHandle = IntPtr.Zero;
					}
					catch (Exception)
					{
						// Any failure, including a missing newDesigner method, makes the edit
						// return the original value.
						return value;
					}
					finally
					{
						if (designerForm != null)
							designerForm.Dispose();
					}
				}
				return ret;
			}
	        
			void designerForm_Resize(object sender, EventArgs e)
			{
				if (DesignerHandle != IntPtr.Zero)
				{
					expivot.CallC( 5, DesignerHandle, 0 );
				}
			}
		}
	}
}
