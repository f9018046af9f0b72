using System;
using System.Runtime.InteropServices;
namespace selrebex.EXGRIDLib
{
	/// <summary>
	/// Contains a collection of skins to be used with visual themes.
	/// </summary>
	public class Appearance
	{

		/// <summary>
		/// A single entry point handles every skin operation. ID picks the operation (1 add, 2
		/// remove, 3 clear, 5 and -5 render type), Property carries the skin ID, and Value carries
		/// the skin data.
		/// </summary>
		[DllImport("exgrid.net", EntryPoint = "WAppInt")]
		private static extern int WAppInt(IntPtr Handle, int ID, int Property, [In, Out, MarshalAs(UnmanagedType.Struct)] object Value);


		/// <summary>
		/// Native handle supplied by the grid. It is stored once and never changed.
		/// </summary>
		protected IntPtr m_nHandle = System.IntPtr.Zero;
		internal Appearance(IntPtr Handle)
		{
			m_nHandle = Handle;
		}

		/// <summary>
		/// Adds or replaces an skin object.
		/// </summary>
		[System.ComponentModel.Description("Adds or replaces a skin object to the control.")]
		public virtual bool Add( int ID, object Skin )
		{
			// The native call returns 0 when the skin was not added, which becomes false.
			if (WAppInt(m_nHandle, 1, ID, Skin) == 0)
				return false;
			return true;
		}
		/// <summary>
		/// Adds or replaces an skin object.
		/// </summary>
		[System.ComponentModel.Description("Adds or replaces a skin object to the control.")]
		public virtual bool Add( int ID, string Skin )
		{
			// Same as the object overload, with the skin passed as a string.
			if (WAppInt(m_nHandle, 1, ID, Skin) == 0)
				return false;
			return true;
		}

		/// <summary>
		///  Removes an skin object.
		/// </summary>
		[System.ComponentModel.Description("Removes a specific skin from the control")]
		public virtual void Remove( int ID )
		{
			// ID 2 removes the skin with the given ID. The result is ignored.
			WAppInt(m_nHandle, 2, ID, null);
		}

		/// <summary>
		/// Removes all skin objects.
		/// </summary>
		[System.ComponentModel.Description("Removes all skins in the control")]
		public virtual void Clear
			()
		{
			// ID 3 clears all skins. The skin ID slot is 0 because it is not used.
			WAppInt(m_nHandle, 3, 0, null);
		}
		/// <summary>
		/// Specifies the way we're rendering the backgrounds.
		/// </summary>
		[System.ComponentModel.Description("Specifies the way colored EBN objects are displayed on the component.")]
		public virtual uint RenderType
		{
			get
			{
				// The getter uses ID -5 and the setter uses 5. The sign alone separates reading
				// from writing, and the signed result is cast to uint.
				return (uint)WAppInt( m_nHandle, -5, 0, null);
			}
			set
			{
				// The uint is passed boxed in Value, not in the Property slot.
				WAppInt( m_nHandle, 5, 0, value);
			}
		}
	}
}
