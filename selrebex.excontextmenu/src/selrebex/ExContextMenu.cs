using System;
using System.ComponentModel;
using System.Data;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using ex;
using System.Reflection;

namespace selrebex
{
namespace EXCONTEXTMENULib
{
	/// <summary>
	/// Represents a control hosted by the context menu.
	/// </summary>
	public class Control 
	{
		internal object m_spWindow = null;

		#region External Functions

		[DllImport("excontextmenu.net")]
		internal static extern void CTRGVar(IntPtr Handle, int ID, ref object Result);

		[DllImport("excontextmenu.net", EntryPoint = "CTRSVar")]
		private static extern int CTRSVar(IntPtr Handle, int ID, object Value);

		/// <summary>
		/// A null result from the native side is read as 0.
		/// </summary>
		private int CTRGInt(IntPtr Handle, int ID)
		{
			object Value = null;
			CTRGVar(Handle, ID, ref Value);
			if (Value != null)
				return Convert.ToInt32(Value);
			return 0;
		}

		private void CTRSInt(IntPtr Handle, int ID, int value)
		{
			CTRSVar(Handle, ID, value);
		}

		private String CTRGStr(IntPtr Handle, int ID)
		{
			// Starts as an empty string so ToString has a value if the native call leaves it
			// unchanged.
			object Value = "";
			CTRGVar(Handle, ID, ref Value);
			return Value.ToString();
		}
		#endregion
		#region Definitions

		internal IntPtr	m_nHandle = IntPtr.Zero;

		internal Control(IntPtr nHandle)
		{
			m_nHandle = nHandle;
		}

		#endregion

		#region Properties

		/// <summary>
		/// Retrieves or sets the UI width of the control.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		[Description("Specifies the control's width.")]
		[Category("Behavior")]
		public virtual int Width
		{
			get
			{
				return CTRGInt(m_nHandle, 1);
			}
			set
			{
				CTRSInt(m_nHandle, 1, value);
			}
		}

		/// <summary>
		/// Retrieves or sets the UI height of the control.
		/// </summary>
		[Category("Behavior")]
		[Description("Specifies the control's height.")]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public virtual int Height
		{
			get
			{
				return CTRGInt(m_nHandle, 2);
			}
			set
			{
				CTRSInt(m_nHandle, 2, value);
			}
		}

		/// <summary>
		/// Retrieves or sets the control's identifier.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		[Description("Specifies the control's identifier.")]
		[Category("Behavior")]
		public virtual String ControlID
		{
			get
			{
				return CTRGStr(m_nHandle, 3);
			}
			set
			{
				CTRSVar(m_nHandle, 3, value);
			}
		}

		/// <summary>
		/// Retrieves or sets the control's runtime license key.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		[Description("Specifies the control's runtime license key.")]
		[Category("Behavior")]
		public virtual String LicenseKey
		{
			get
			{
				return CTRGStr(m_nHandle, 4);
			}
			set
			{
				CTRSVar(m_nHandle, 4, value);
			}
		}

		/// <summary>
		/// Creates the control.
		/// </summary>
		[Description ("Creates the component.")]
		public virtual void Create()
		{
			// Property ID 5 is written with no value; the write itself creates the component.
			CTRSVar(m_nHandle, 5, null);
		}

		/// <summary>
		/// Retrieves the inner object.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		[Description("Gets the object.")]
		[Category("Behavior")]
		public virtual object Object
		{
			get
			{
				object Value = null;
				CTRGVar(m_nHandle, 6, ref Value);
				return Value;
			}
		}

		/// <summary>
		/// Retrieves or sets a symbolic expression that indicates when the control is closed or the click. 
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		[DefaultValue(CloseOnEnum.exUser)]
		[Category("Behavior")]
		[Description("Indicates when the control is closed.")]
		public virtual CloseOnEnum CloseOn
		{
			get
			{
				return (CloseOnEnum)CTRGInt(m_nHandle, 7);
			}
			set
			{
				CTRSInt(m_nHandle, 7, (int)value);
			}
		}

		/// <summary>
		/// Retrieves or sets the Component property. 
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		[Description("Specifies the component to be hosted by a subcontrol item")]
		[Category("Behavior")]
		public virtual object Window
		{
			get
			{
				return m_spWindow;
			}
			set
			{
				// The object is kept as given, while the native side receives its window handle.
				m_spWindow = value;
				IntPtr nHandle = IntPtr.Zero;
				if (value != null)
				{
					if (value.GetType() == typeof(IntPtr))
					{
						nHandle = (IntPtr)value;
					}
					else if (value as System.Windows.Forms.Control != null)
					{
						nHandle = (value as System.Windows.Forms.Control).Handle;
					}
					else
					{
						// uses reflection
						PropertyInfo prop = value.GetType().GetProperty("Handle");
						// Objects without a readable Handle property leave the handle as zero,
						// which detaches the hosted window.
						if (prop != null)
						{
							nHandle = (IntPtr)prop.GetValue(value, null);
						}
					}
				}
				// Casting IntPtr to int throws OverflowException for a handle beyond 32 bits in a
				// 64-bit process.
				CTRSInt(m_nHandle, 8, (int)nHandle);
			}
		}
		#endregion

	}

	/// <summary>
	/// The OleEvent object defines an OLE event.
	/// </summary>
	public class OleEvent
	{
		#region External Functions

		[DllImport("excontextmenu.net")]
		private static extern void WOLEGVar(IntPtr Handle, int ID, object P, ref object Result);
 
		#endregion

		#region Properties

		/// <summary>
		/// Retrieves the original name of the fired event.
		/// </summary>
		[Description("Retrieves the original name of the fired event.")]
		public String Name
		{
			get
			{ 
				object Value = null;
				WOLEGVar(m_nHandle, 1, null, ref Value);
				// Throws NullReferenceException if the native call returns no value.
				return Value.ToString();
			}
		}


		/// <summary>
		/// Retrieves the number of event's arguments.
		/// </summary>
		[Description("Retrieves the count of the OLE event's arguments.")]
		public int CountParam
		{
			get
			{ 
				object Value = null;
				WOLEGVar(m_nHandle, 2, null, ref Value);
				return (int)Value;
			}
		}


		/// <summary>
		/// Retrieves information about the event.
		/// </summary>
		[Description("Retrieves information about the event.")]
		public override String ToString()
		{
			//call property UI
			object Value = null;
			WOLEGVar(m_nHandle, 3, null, ref Value);
			return Value.ToString();
		}

		/// <summary>
		/// Retrieves the identifier of the event.
		/// </summary>
		[Description("Retrieves a long expression that specifies the identifier of the event.")]
		public int ID
		{ 
			get
			{
				//call property ID
				object Value = null;
				WOLEGVar(m_nHandle, 4, null, ref Value);
				return (int)Value;
			}
		}

		#endregion

		#region Definitions

		protected IntPtr m_nHandle = IntPtr.Zero;

		internal OleEvent(IntPtr nHandle)
		{
			m_nHandle = nHandle;
		}

		#endregion

		#region Methods

		/// <summary>
		/// Retrieves an OleEventParam by index or by name.
		/// </summary>
		[Description("Retrieves an OleEventParam object given either the index of the parameter, or its name.")]
		public OleEventParam get_Param(object Item)
		{
			//call function GetArgument
			object Value = null;
			WOLEGVar(m_nHandle, 5, Item, ref Value);
			// The native side returns the parameter handle as an int, which is widened to IntPtr.
			return new OleEventParam((IntPtr)(int)Value);
		}

		#endregion



		/// <summary>
		/// Retrieves an OleEventParam by index or by name.
		/// </summary>
		[Description("Retrieves an OleEventParam object given either the index of the parameter, or its name.")]
		public OleEventParam this[object Item]
		{ 
			get
			{
				return get_Param(Item);
			}
		}


		/// <summary>
		/// Retrieves an OleEventParam by index or by name.
		/// </summary>
		[Description("Retrieves an OleEventParam object given either the index of the parameter, or its name.")]
		public OleEventParam this[int Index]
		{
			get
			{
				return get_Param(Index);
			}
		}
		/// <summary>
		/// Retrieves an OleEventParam by index or by name.
		/// </summary>
		[Description("Retrieves an OleEventParam object given either the index of the parameter, or its name.")]
		public OleEventParam this[string Name]
		{
			get
			{
				return get_Param(Name);
			}
		}

	}

	/// <summary>
	/// The OleEventParam object is created for every argument of the event.
	/// </summary>
	public class OleEventParam
	{
		#region External Functions
		[DllImport("excontextmenu.net")]
		private static extern void WOLEPGVar(IntPtr Handle, int ID, ref object Result);

		[DllImport("excontextmenu.net")]
		private static extern void WOLEPSVar(IntPtr Handle, int ID, object Value);
		 
		#endregion
		#region Properties
		/// <summary>
		/// Retrieves the name of the event's argument.
		/// </summary>
		[Description("Retrieves the name of the event's parameter.")]
		public String Name
		{
		  get
		  { 
			//call property Name
			object Value = null;
			WOLEPGVar(m_nHandle, 1, ref Value);
			return Value.ToString();
		  }
		}
		/// <summary>
		/// Retrieves or sets the value of the event's argument.
		/// </summary>
		[Description("Retrieves or sets  the value of the event's parameter.")]
		public object Value
		{ 
			get
			{
				//call property Value
				object Value = null;
				WOLEPGVar(m_nHandle, 2, ref Value);
				return Value;
			}
			set
			{
				WOLEPSVar(m_nHandle, 2, value);
			}
		}
		#endregion
		#region Definitions
		protected IntPtr m_nHandle = IntPtr.Zero;

		internal OleEventParam(IntPtr nHandle)
		{
			m_nHandle = nHandle;
		}
		#endregion
	}

}
}
