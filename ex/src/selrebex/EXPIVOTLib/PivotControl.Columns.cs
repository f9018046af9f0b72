/*
 * Wraps a native column collection reached through the expivot.net DCSs entry point, which picks
 * each operation by an integer ID. The indexer, Count and enumeration all pass the stored
 * collection handle. Each Column they return pairs its own item handle with that collection
 * handle, and new wrappers are built on every access.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Runtime.InteropServices;

namespace selrebex.EXPIVOTLib {
	/// <summary>
	/// Columns object.
	/// </summary>
    [System.ComponentModel.DesignTimeVisible(false),
    System.ComponentModel.ToolboxItem(false)]
    public class Columns: IEnumerable {
        [DllImport("expivot.net", EntryPoint = "DCSs")]
        private static extern int DCSs([In] IntPtr Handle, [In] int ID, [In]object P1, [In] object P2, [In] object P3, [In] object P4, ref object result);

        protected IntPtr m_nHandle = IntPtr.Zero;
		internal Columns(IntPtr Handle) {
			m_nHandle = Handle;
		}

		/// <summary>
		/// Returns a specific Column of the Columns collection, giving its index/caption.
		/// </summary>
		[System.ComponentModel.Description("Returns a specific Column of the Columns collection, giving its index/caption.")]
        public Column this[Object Key] {
			get {
                object result = null;
                // ID 0 looks up an item by Key and returns its handle as the function result; zero
                // means no match, so the indexer yields null.
                IntPtr nItem = (IntPtr)DCSs(m_nHandle, 0, Key, null, null, null, ref result);
                if (nItem != IntPtr.Zero)
                    return new Column(nItem, m_nHandle);
                return null;
			}
		}

		[System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)]
        [System.ComponentModel.Category("Behavior")]
        [System.ComponentModel.Description("Returns the number of objects in a collection.")]
        public int Count {
			get {
                object result = null;
                // ID 1 returns the count directly as the function result.
                return (int)DCSs(m_nHandle, 1, null, null, null, null, ref result);
			}
		}

		protected List<Column> innerList() 
        {
            List<Column> oList = new List<Column>();
            object oRef = null;
            // ID 5 fills oRef with an array of item handles; if it stays null, the list comes back
            // empty.
            DCSs(m_nHandle, 5, null, null, null, null, ref oRef);
            if (oRef != null)
            {
                Array arr = oRef as Array;
                foreach (object item in arr)
                {
                    // Each element is converted to a 32-bit integer before it becomes an item
                    // handle.
                    oList.Add(new Column((IntPtr)Convert.ToInt32(item), m_nHandle));
                }
            }
            return oList;
        }

        /// <summary>
        /// Returns an array of items in the collection
        /// </summary>
        public Column[] ToArray()
        {
            return innerList().ToArray();
        }

        public IEnumerator GetEnumerator()
        {
            // Enumerates a list built when the call is made, so the set of items is fixed when
            // enumeration starts.
            return (IEnumerator)innerList().GetEnumerator();
        }
	};
}
