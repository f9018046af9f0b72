/*
 * Provides Windows Forms design-time support for controls that expose a public "VisualDesign"
 * property, which it finds by reflection. When the property exists, Initialize creates two verbs.
 * Verbs publishes them lazily, and a component-change handler keeps the clear verb enabled only
 * while the property's text is non-empty. Editing passes a new dialog's window handle to the
 * control's non-public newDesigner method, then shows the dialog between change notifications so
 * the designer host records the edit. GetGlyphs replaces the framework's container selector glyph
 * with an invisible glyph over the whole control.
 */
using System;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Drawing;
using System.Reflection;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using System.Windows.Forms.Design.Behavior;

namespace selrebex.design 
{
	public class ControlDesigner : ScrollableControlDesigner
	{
		protected DesignerVerbCollection	verbs;

		protected DesignerVerb		clearVisualDesignVerb;
		protected DesignerVerb		editVisualDesignVerb;
	
		public override void Initialize(IComponent component)
		{
			base.Initialize (component);

			// This subscription is undone in Dispose; without that, the service would keep calling
			// a disposed designer.
			IComponentChangeService serv = (IComponentChangeService) this.GetService( typeof( IComponentChangeService ) );
			if ( serv != null )
			{
				serv.ComponentChanged += new ComponentChangedEventHandler(OnComponentChanged);
			}

			// The verbs are created only when the property exists, so for other controls Verbs
			// returns an empty collection.
			if ( hasVisualDesign )
			{
				clearVisualDesignVerb = new DesignerVerb("Clear Visual Design",new EventHandler(this.OnClearVisualDesign));
				editVisualDesignVerb = new DesignerVerb("Edit Visual Design",new EventHandler(this.OnEditVisualDesign));
			}
		}
		protected override void Dispose(bool disposing)
		{
			if ( disposing )
			{
				IComponentChangeService serv = (IComponentChangeService) this.GetService( typeof( IComponentChangeService ) );
				if ( serv != null )
				{
					serv.ComponentChanged -= new ComponentChangedEventHandler(OnComponentChanged);
				}
			}

			base.Dispose (disposing);
		}

		public override GlyphCollection GetGlyphs(GlyphSelectionType selectionType)
		{
			GlyphCollection cLst = base.GetGlyphs (selectionType);

			if ( cLst != null && cLst.Count > 0 )
			{
				// Only the first glyph is examined, and it is matched by its full type name rather
				// than by a type test.
				Glyph glyph = cLst[0];
				if ( glyph != null )
				{
					Type t = glyph.GetType();
					if ( t != null && t.FullName == "System.Windows.Forms.Design.Behavior.ContainerSelectorGlyph" )
					{
						cLst.RemoveAt( 0 );

						// The rectangle is the control's origin mapped into adorner-window
						// coordinates plus its size, so a control shown at (40,30) with size
						// 200x100 gives (40,30,200,100); the original glyph's behavior is reused.
						cLst.Add( new ReplaceContainerSelectorGlyph( glyph.Behavior, new Rectangle(this.BehaviorService.ControlToAdornerWindow(this.Control), this.Control.Size) ) );
					}
				}
			}
			return cLst;
		}

		private void OnComponentChanged(object sender, ComponentChangedEventArgs e)
		{
			// The handler runs for every component change, not just VisualDesign edits; the verb
			// is null when the property is absent.
			if ( clearVisualDesignVerb != null )
				clearVisualDesignVerb.Enabled = !isVisualDesignEmpty;
		}

		internal void OnClearVisualDesign(object sender, System.EventArgs e)
		{
			if ( hasVisualDesign )
			{
				Control control = this.Control;
				if ( control != null )
				{
					try
					{
						PropertyDescriptor visualDesign = TypeDescriptor.GetProperties(control)["VisualDesign"];
						if ( visualDesign != null )
						{
							// The Changing/Changed pair lets the host track the change for undo
							// and serialization; after "" is set, isVisualDesignEmpty reports
							// true.
							RaiseComponentChanging(visualDesign);
							visualDesign.SetValue(control,"");
							RaiseComponentChanged(visualDesign, null, null);
						}
					}
					catch ( Exception )
					{
					}
				}
			}
		}

		internal void OnEditVisualDesign(object sender, System.EventArgs e)
		{
			if ( hasVisualDesign )
			{
				Control control = this.Control;
				if ( control != null )
				{
					try
					{
						Type type = control.GetType();
						if ( type != null )
						{
							Form form =  new Form();
							try
							{
							form.Size = new Size( 768, 512 );
							form.FormBorderStyle = FormBorderStyle.FixedSingle;
							form.Text = "http://www.vendor.example - Visual Design page";

							// Reading Handle creates the form's window before it is passed to
							// newDesigner.
							object[] args = {form.Handle};
							MethodInfo nd = type.GetMethod("newDesigner", BindingFlags.NonPublic | BindingFlags.Instance);
							object df = nd.Invoke(control, args);
							// If newDesigner returns null, no dialog is shown and no change is
							// raised.
							if ( df != null )
							{
								PropertyDescriptor visualDesign = TypeDescriptor.GetProperties(control)["VisualDesign"];
								if ( visualDesign != null	)
								{
									RaiseComponentChanging(visualDesign);
									// ShowDialog blocks until the form closes, and Changed is
									// raised afterward whether or not anything was edited.
									form.ShowDialog();
									RaiseComponentChanged(visualDesign, null, null);
								}
							}
							}
							finally
							{
								form.Dispose();
							}
							form = null;
						}
					}
					catch ( Exception )
					{
					}
				}
			}
		}

		internal PropertyInfo getVisualDesign
		{
			get
			{
				Control control = this.Control;
				if ( control != null )
				{
					Type type = control.GetType();
					if ( type != null )
					{
						return type.GetProperty("VisualDesign");
					}
				}
				return null;
			}
		}

		internal bool hasVisualDesign
		{
			get
			{
				return getVisualDesign != null;
			}
		}
		internal bool isVisualDesignEmpty
		{
			get
			{
				PropertyInfo prVisualDesign = getVisualDesign;
				if ( prVisualDesign != null )
				{
					object objVal = prVisualDesign.GetValue(this.Control, null);
					if ( objVal != null )
					{
						// The value is compared through ToString, so a non-string value counts as
						// empty only if its text is empty; a null value also counts as empty.
						return objVal.ToString().Length == 0;
					}
				}
				return true;
			}
		}


		public override DesignerVerbCollection Verbs 
		{
			get
			{
				// The collection is built once, on first access; after that, only
				// OnComponentChanged updates the clear verb's enabled state.
				if ( verbs == null )
				{
					verbs = new DesignerVerbCollection();
					if ( clearVisualDesignVerb != null )
					{
						verbs.Add( clearVisualDesignVerb );
						clearVisualDesignVerb.Enabled = !isVisualDesignEmpty;
					}
					if ( editVisualDesignVerb != null )
					{
						verbs.Add( editVisualDesignVerb );
					}
				}
				return verbs;
			}
		}
	}

	internal class ReplaceContainerSelectorGlyph : Glyph
	{
		private
			Rectangle bounds;

		internal ReplaceContainerSelectorGlyph(Behavior behavior, Rectangle bounds) : base(behavior)
		{
			this.bounds = bounds;

			// try to prevent dragging
			FieldInfo fi = behavior.GetType().GetField(
				"setInitialDragPoint", BindingFlags.Instance | BindingFlags.NonPublic);
			if ( fi != null )
			{
				fi.SetValue(behavior, false);
			}
		}

		public override Cursor GetHitTest(Point p)
		{
			if ( bounds.Contains( p ) )
			{
				return System.Windows.Forms.Cursors.SizeAll;
			}
			// Returning null outside the bounds lets other glyphs take the hit test.
			return null;
		}
		
		public override void	Paint(PaintEventArgs pe	)
		{
			// Nothing is drawn, so the glyph affects only hit testing and the cursor.
			return;
		}

		public override Rectangle Bounds
		{
			get
			{
				return bounds;
			}
		}
	}
}
