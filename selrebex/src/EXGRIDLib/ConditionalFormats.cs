using System;
using System.Runtime.InteropServices;
namespace selrebex.EXGRIDLib
{
	/// <summary>
	/// A collection of ConditionalFormat objects.
	/// Use the ConditionalFormats property of the Grid object to access the ConditionalFormats collection.
	/// </summary>
	public class ConditionalFormats : System.Collections.CollectionBase 
	{

	    #region API
	    /// <summary>
	    /// One entry point for the collection. IDs are 0 (find by key), 1 (count), 2 (add), 3
	    /// (remove) and 4 (clear). Results are ints, and handles are returned as ints.
	    /// </summary>
	    [DllImport("exgrid.net", EntryPoint="WCFmts")]
		private static extern int WCFmts(IntPtr Handle, int ID, [In, Out, MarshalAs(UnmanagedType.Struct)] object P1, [In, Out, MarshalAs(UnmanagedType.Struct)] object P2);
	    #endregion
 

		/// <summary>
		/// Handle of the native collection, not of any single format.
		/// </summary>
		protected IntPtr m_nHandle= System.IntPtr.Zero;
		internal ConditionalFormats( IntPtr Handle )
		{
			m_nHandle= Handle;
		}


        /// <summary>
        /// Validates the object.
        /// </summary>
		protected override void OnValidate( System.Object value ) 
		{
			// Makes the managed list accept only ConditionalFormat items. Anything else throws
			// ArgumentException.
			base.OnValidate( value );
			if ( ! ( value is ConditionalFormat ) )
				throw new ArgumentException("Collection only supports ConditionalFormat objects." );
		}

		/// <summary>
		/// Runs after every Clear(), so the native formats are removed as well; refresh clears
		/// only the managed list.
		/// </summary>
		protected override void OnClearComplete() 
		{
			// ID 4 clears the native collection.
			WCFmts( m_nHandle, 4, null, null);
			base.OnClearComplete();
		}

		/// <summary>
		/// Re-fill the collection.
		/// </summary>
		internal void refresh()
		{
			// This clears only the managed list, so the native side keeps its formats before the loop
			// reads the count.
			InnerList.Clear();
			// The loop bound calls the native count on every pass, and each pass looks up key i.
			for ( int i = 0; i < WCFmts( m_nHandle, 1, null, null); i ++ )
				List.Add( new ConditionalFormat(new System.IntPtr( WCFmts( m_nHandle, 0, i, null))));
		}

		/// <summary>
		/// Finds a ConditionalFormat object given its handle.
		/// </summary>
		internal ConditionalFormat find( IntPtr Handle )
		{
			// Matches by native handle, so separate wrappers around the same handle count as
			// equal.
			foreach ( ConditionalFormat o in this )
			{ 
				if (o.m_nHandle == Handle ) return o;
			}
			// Returns null when no wrapper holds this handle.
			return null;
		}

		/// <summary>
		/// Adds an element to the collection and returns a reference to the newly created object.
		/// </summary>
		/// <param name="Expression">An expression to be added by the Add method.</param>
		/// <param name="Key">Optional. A unique string that can be used, instead of a numeric index, to retrieve an element from
		/// the collection.</param>
		[System.ComponentModel.Description("Adds a new expression to the collection and returns a reference to the newly created object.")]
		public ConditionalFormat Add(string Expression, object Key)
		{
			// ID 2 creates the native format and returns its handle. Zero means the add failed.
			IntPtr h = new System.IntPtr( WCFmts( m_nHandle, 2, Expression, Key));
			if (h != IntPtr.Zero)
			{
				ConditionalFormat o = new ConditionalFormat( h );
				List.Add( o );
				return o;
			}
			// A failed native add returns null and leaves the managed list unchanged.
			return null;

		}
		[System.ComponentModel.Description("Adds a new expression to the collection and returns a reference to the newly created object.")]
		public ConditionalFormat Add(string Expression)
		{
			// Adds with no key. Null is sent as an empty variant.
			return Add(Expression, null);

		}
		/// <summary>
		/// Removes a specific member from the collection
		/// </summary>
		[System.ComponentModel.Description("Removes a specific member from the collection")]
		public void Remove(object Key)
		{
			// Returns null when the key is unknown, and then nothing is removed.
			ConditionalFormat o = this[Key];
			if ( o != null)
			{
				// The managed entry is dropped only when the native remove reports success
				// (nonzero).
				if ( WCFmts( m_nHandle, 3, o.m_nHandle, null) != 0 )
					List.Remove( o );
			}
		}

		/// <summary>
		/// Removes the element at the specified index of the collection.
		/// </summary>
		[System.ComponentModel.Description("Removes the element at the specified index of the collection.")]

		public void RemoveAt(int Index)
		{
			// The indexer throws ArgumentOutOfRangeException for a bad index before the native
			// call runs.
			ConditionalFormat o = (ConditionalFormat)this[Index];
			if ( o != null)
			{
				// As in Remove, both lists stay in step only on native success.
				if ( WCFmts( m_nHandle, 3, o.m_nHandle, null) != 0 )
					List.Remove( o );
			}
		}

	    #region Public Properties

		/// <summary>
		/// Gets the ConditionalFormat by its index.
		/// </summary>
		[System.ComponentModel.Description("Retrieves a ConditionalFormat based on its index.")]

		public ConditionalFormat this[int  index]
		{
			get
			{
				// Reads from the managed list only. It does not call native code.
				return (ConditionalFormat)List[ (int)( index ) ];
			}
		}

		/// <summary>
		/// Gets the ConditionalFormat by its indentifier.
		/// </summary>
		[System.ComponentModel.Description("Retrieves a ConditionalFormat based on its key.")]

		public ConditionalFormat this[object Key]
		{
			get
			{
				// ID 0 resolves the key to a handle, which is then matched against the managed
				// wrappers. Null means not found.
				return find( new IntPtr(WCFmts( m_nHandle, 0, Key, null)));
			}
		}

	    #endregion
	}
}
