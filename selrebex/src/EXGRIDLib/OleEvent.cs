using System;
using System.ComponentModel;
using System.Runtime.InteropServices;

namespace selrebex.EXGRIDLib
{
	/// <summary>
	/// Represents an event that is fired by the control.
	/// </summary>
	public class OleEvent {
                #region DLL Import
		/// <summary>
		/// Every event query goes through this call. The ID picks the item to read and P carries an
		/// optional argument, such as a parameter index or name.
		/// </summary>
		[DllImport("exgrid.net")]
		extern static void WOLEGVar( IntPtr Handle, int ID, object P, ref object Result );
                #endregion

		protected IntPtr m_nHandle = IntPtr.Zero;
		internal OleEvent( IntPtr nHandle ) {
			m_nHandle = nHandle;
		}

		/// <summary>
		/// Retrieves the original name of the fired event.
		/// </summary>
		[Description("Retrieves the original name of the fired event.")]
		public string Name { 
			get {
				object r = null;
				WOLEGVar(m_nHandle, 1, null, ref r);
				// The result is not checked for null, so a null from the native side throws here.
				// The same applies to ToString below.
				return r.ToString();
			}
		}


		/// <summary>
		/// Retrieves the count of the OLE event's arguments.
		/// </summary>
		[Description("Retrieves the count of the OLE event's arguments.")]
		public System.Int32 CountParam {
			get {
				object r = null;
				WOLEGVar(m_nHandle, 2, null, ref r);
				// Unboxing requires a boxed Int32. Any other type throws an InvalidCastException.
				return (int)r;
			}
		}

		/// <summary>
		/// Retrieves information about the event.
		/// </summary>
		[Description("Retrieves information about the event.")]
		public override string ToString() {
			object r = null;
			WOLEGVar(m_nHandle, 3, null, ref r);
			return r.ToString();
		}

		/// <summary>
		/// Retrieves a long expression that specifies the identifier of the event.
		/// </summary>
		[Description("Retrieves a long expression that specifies the identifier of the event.")]
		public System.Int32 ID {
			get {
				object r = null;
				WOLEGVar(m_nHandle, 4, null, ref r);
				return (int)r;
			}
		}

		/// <summary>
		/// Retrieves an OleEventParam object given either the index of the parameter, or its name.
		/// </summary>
		[Description("Retrieves an OleEventParam object given either the index of the parameter, or its name.")]
		public OleEventParam get_Param(object Item) {
			object r = null;
			WOLEGVar(m_nHandle, 5, Item, ref r);
			// The native side returns the parameter pointer as an int. It is widened into an
			// IntPtr through a 32-bit value.
			return new OleEventParam((IntPtr)((int)r));
		}

		/// <summary>
		/// Retrieves an OleEventParam object given either the index of the parameter, or its name.
		/// </summary>
		[Description("Retrieves an OleEventParam object given either the index of the parameter, or its name.")]
		public OleEventParam this[object Item] {
			get {
				return get_Param(Item);
			}
		}

		/// <summary>
		/// Retrieves an OleEventParam object given either the index of the parameter, or its name.
		/// </summary>
		[Description("Retrieves an OleEventParam object given either the index of the parameter, or its name.")]
		public OleEventParam this[int Index] {
			get {
				// Boxing the index sends it the same way as the object indexer, so integers select
				// by position and strings select by name.
				return get_Param( (object)Index );
			}
		}

		/// <summary>
		/// Retrieves an OleEventParam object given either the index of the parameter, or its name.
		/// </summary>
		[Description("Retrieves an OleEventParam object given either the index of the parameter, or its name.")]
		public OleEventParam this[string Name] {
			get {
				return get_Param(Name);
			}
		}
	}

}
