/*
 * Exposes formatting objects, their keyed collections and a skin table of a native pivot component
 * as managed classes. Each class holds only a native handle and forwards every read and write to
 * the native library through P/Invoke. Item wrappers read a property by passing its numeric
 * selector to a generic get entry point and write it through a matching set entry point,
 * converting bools, colors and fonts to and from integers on the way. Collection wrappers pass an
 * operation number plus up to four positional arguments to a single entry point, and wrap each
 * handle it returns in a new item object. Nothing is cached on the managed side, so every getter
 * reflects the native state at the moment it is called.
 */
namespace selrebex.EXPIVOTLib
{
	using System.Runtime.InteropServices;

	/// <summary>
	/// Wraps one native format element by its handle. Each property's getter and setter use the
	/// same numeric selector, so a new property needs one unused selector, used consistently in
	/// both accessors.
	/// </summary>
	public class FormatAppearance {
		/// <summary>
		/// The handle comes from FormatAppearances. Nothing in this class checks or releases it, so
		/// the object stays usable only as long as the native element it points at.
		/// </summary>
		internal FormatAppearance( System.IntPtr nHandle) { m_nHandle = nHandle; }
		internal System.IntPtr m_nHandle = System.IntPtr.Zero;
		/// <summary>
		/// Generic get entry point: the selector picks the property and the value comes back
		/// through Result by reference. The two read helpers below box a starting value so that the
		/// native call can replace it.
		/// </summary>
		[DllImport("expivot.net", EntryPoint = "FAPGVar")]	internal static extern void FAPGVar(System.IntPtr Handle, int ID, ref object Result);
		/// <summary>
		/// Reads a string property. The result starts as an empty string, so if the native call
		/// leaves Result unassigned the caller gets "" rather than a null reference.
		/// </summary>
		private string FAPGStr(System.IntPtr Handle ,int ID){
			object objRetVal = "";
			FAPGVar( Handle, ID, ref objRetVal );
			return objRetVal.ToString();
		}
		/// <summary>
		/// Reads an integer property. A null result maps to 0. Convert.ToInt32 accepts any boxed
		/// numeric type or numeric string, so a boxed short 5 or the string "5" both give 5.
		/// </summary>
		private int FAPGInt(System.IntPtr Handle ,int ID){
			object objRetVal = null;
			FAPGVar( Handle, ID, ref objRetVal );
			if ( objRetVal != null )
				return System.Convert.ToInt32( objRetVal );
			return 0;
		}
		/// <summary>
		/// Generic set entry point. Its int return is ignored by every caller in this class. Object
		/// parameters marshal as VARIANT by default, so strings and boxed ints travel the same way.
		/// </summary>
		[DllImport("expivot.net", EntryPoint = "FAPSVar")]
		private static extern int FAPSVar(System.IntPtr Handle, int ID, object Value);
		/// <summary>
		/// Releases a GDI object. It is used by the Font setters here and in
		/// FormatConditionalAppearance to free the handle made by Font.ToHfont. It is internal so
		/// the other class can reach it.
		/// </summary>
		[DllImport("gdi32.dll")]
		internal static extern bool DeleteObject(System.IntPtr hObject);
		/// <summary>
		/// Boxes the int and forwards it to FAPSVar. The string setters call FAPSVar directly
		/// instead.
		/// </summary>
		private void FAPSInt(System.IntPtr Handle ,int ID, int newValue)
		{
			FAPSVar(Handle, ID, newValue);
		}
		/// <summary>
		/// Read-only here. The key is supplied when FormatAppearances.Add creates the element, and
		/// FormatAppearances.Remove reads it to turn an element reference into its key.
		/// </summary>
		[System.ComponentModel.Description("Indicates the key of the FormatAppearance object."), System.ComponentModel.Category("Behavior"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual string Key { 
			get {  return FAPGStr(m_nHandle, 0);  } 
		}
		[System.ComponentModel.Description("Specifies the name of the FormatAppearance to be displayed on the context menu."), System.ComponentModel.Category("Behavior"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual string Name { 
			get { return FAPGStr(m_nHandle, 1); }  
			// The string is passed to the native setter unchanged; no length or content check
			// happens on the managed side.
			set { FAPSVar(m_nHandle, 1, value); }
		}
		[System.ComponentModel.Description("Specifies the tooltip of the FormatAppearance to be displayed when the cursor hovers the object"), System.ComponentModel.Category("Behavior"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual string ToolTip { 
			get { return FAPGStr(m_nHandle, 2); }  
			set { FAPSVar(m_nHandle, 2, value); }
		}
		/// <summary>
		/// The getter treats any nonzero stored value as true, so a stored 2 reads as true. The
		/// setter only ever writes 1 or 0. Italic, Underline and StrikeOut follow the same pattern
		/// with their own selectors.
		/// </summary>
		[System.ComponentModel.Description("Renders as bold text."), System.ComponentModel.DefaultValue(true), System.ComponentModel.Category("Appearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual bool Bold { 
			get { return ( FAPGInt(m_nHandle, 3) == 0?false:true ); }  
			set { FAPSInt(m_nHandle, 3, value ? 1 : 0); }
		}
		[System.ComponentModel.Description("Renders as italic text."), System.ComponentModel.DefaultValue(false), System.ComponentModel.Category("Appearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual bool Italic { 
			get { return ( FAPGInt(m_nHandle, 4) == 0?false:true ); }  
			set { FAPSInt(m_nHandle, 4, value ? 1 : 0); }
		}
		[System.ComponentModel.Description("Underlines the text."), System.ComponentModel.DefaultValue(false), System.ComponentModel.Category("Appearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual bool Underline { 
			get { return ( FAPGInt(m_nHandle, 5) == 0?false:true ); }  
			set { FAPSInt(m_nHandle, 5, value ? 1 : 0); }
		}
		[System.ComponentModel.Description("Specifies that the text should appear as strikeout."), System.ComponentModel.DefaultValue(false), System.ComponentModel.Category("Appearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual bool StrikeOut { 
			get { return ( FAPGInt(m_nHandle, 6) == 0?false:true ); }  
			set { FAPSInt(m_nHandle, 6, value ? 1 : 0); }
		}
		/// <summary>
		/// The size is passed through as a raw integer, with no conversion or range check on the
		/// managed side.
		/// </summary>
		[System.ComponentModel.Description("Indicates the size of the font to display the text."), System.ComponentModel.DefaultValue(0), System.ComponentModel.Category("Appearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual int FontSize { 
			get {  return FAPGInt(m_nHandle, 7);  } 
			set { FAPSInt(m_nHandle, 7, value); }
		}
		[System.ComponentModel.Description("Retrieves or sets the text's font."), System.ComponentModel.Category("Appearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual System.Drawing.Font Font { 
			// The integer read for selector 8 is cast to a handle and given to Font.FromHfont, so
			// this getter depends on the native side returning a usable GDI font handle.
			get {  return System.Drawing.Font.FromHfont( (System.IntPtr)FAPGInt(m_nHandle, 8));  } 
			// ToHfont creates a new GDI handle owned by the caller. The handle is passed as an int
			// and deleted once the set call returns. DeleteObject must stay after FAPSInt, or the
			// native side would receive a handle that was already released.
			set { System.IntPtr hFont = value.ToHfont(); FAPSInt(m_nHandle, 8, (int)hFont); DeleteObject(hFont); }
		}
		[System.ComponentModel.Description("Specifies the element's background color."), System.ComponentModel.DefaultValue(0), System.ComponentModel.Category("Appearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual System.Drawing.Color BackColor { 
			// Colors travel as OLE color integers with red in the low byte. ColorTranslator.ToOle
			// on pure red gives 255 (0x0000FF), and FromOle(255) gives back a color with R=255,
			// G=0, B=0. ForeColor, Shadow, Outline and Gradient convert the same way.
			get {  return System.Drawing.ColorTranslator.FromOle(FAPGInt(m_nHandle, 9));  } 
			set { FAPSInt(m_nHandle, 9, System.Drawing.ColorTranslator.ToOle(value)); }
		}
		/// <summary>
		/// Shares selector 9 with BackColor and skips the color conversion, giving raw access to
		/// the same stored integer. Writing 255 here reads back through BackColor as R=255, G=0,
		/// B=0.
		/// </summary>
		[System.ComponentModel.Description("Specifies the element's background color."), System.ComponentModel.DefaultValue(0), System.ComponentModel.Category("Appearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual int BackColor32 { 
			get {  return FAPGInt(m_nHandle, 9);  } 
			set { FAPSInt(m_nHandle, 9, value); }
		}
		[System.ComponentModel.Description("Specifies the element's foreground color."), System.ComponentModel.DefaultValue(0), System.ComponentModel.Category("Appearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual System.Drawing.Color ForeColor { 
			get {  return System.Drawing.ColorTranslator.FromOle(FAPGInt(m_nHandle, 10));  } 
			set { FAPSInt(m_nHandle, 10, System.Drawing.ColorTranslator.ToOle(value)); }
		}
		[System.ComponentModel.Description("Renders the text with a shadow of specified color."), System.ComponentModel.DefaultValue(0), System.ComponentModel.Category("Appearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual System.Drawing.Color Shadow { 
			get {  return System.Drawing.ColorTranslator.FromOle(FAPGInt(m_nHandle, 11));  } 
			set { FAPSInt(m_nHandle, 11, System.Drawing.ColorTranslator.ToOle(value)); }
		}
		[System.ComponentModel.Description("Indicates the size of the shadow to be applied on text."), System.ComponentModel.DefaultValue(4), System.ComponentModel.Category("Appearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual int ShadowSize { 
			// Raw integer, like ShadowOffset and OutlineSize below. The getter returns whatever
			// the native side stores, with 0 if it returns null.
			get {  return FAPGInt(m_nHandle, 12);  } 
			set { FAPSInt(m_nHandle, 12, value); }
		}
		[System.ComponentModel.Description("Indicates the offset of the shadow to be applied on text."), System.ComponentModel.DefaultValue(2), System.ComponentModel.Category("Appearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual int ShadowOffset { 
			get {  return FAPGInt(m_nHandle, 13);  } 
			set { FAPSInt(m_nHandle, 13, value); }
		}
		[System.ComponentModel.Description("Renders the text outlined with specified color."), System.ComponentModel.DefaultValue(0), System.ComponentModel.Category("Appearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual System.Drawing.Color Outline { 
			get {  return System.Drawing.ColorTranslator.FromOle(FAPGInt(m_nHandle, 14));  } 
			set { FAPSInt(m_nHandle, 14, System.Drawing.ColorTranslator.ToOle(value)); }
		}
		[System.ComponentModel.Description("Indicates the size of the outline to be applied on text."), System.ComponentModel.DefaultValue(4), System.ComponentModel.Category("Appearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual int OutlineSize { 
			get {  return FAPGInt(m_nHandle, 15);  } 
			set { FAPSInt(m_nHandle, 15, value); }
		}
		[System.ComponentModel.Description("Renders the text with a gradient color."), System.ComponentModel.DefaultValue(0), System.ComponentModel.Category("Appearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual System.Drawing.Color Gradient { 
			get {  return System.Drawing.ColorTranslator.FromOle(FAPGInt(m_nHandle, 16));  } 
			set { FAPSInt(m_nHandle, 16, System.Drawing.ColorTranslator.ToOle(value)); }
		}
		[System.ComponentModel.Description("Indicates the gradient mode to be applied on text."), System.ComponentModel.DefaultValue(0), System.ComponentModel.Category("Appearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual int GradientMode { 
			// The mode number is passed both ways without translation.
			get {  return FAPGInt(m_nHandle, 17);  } 
			set { FAPSInt(m_nHandle, 17, value); }
		}
	}

	/// <summary>
	/// Keyed collection wrapper that holds no list of its own. Every member calls FAPs with an
	/// operation number in the second argument: 0 lookup, 1 count, 2 add, 3 remove, 4 clear, 5
	/// enumerate. Up to four positional arguments follow the operation number.
	/// </summary>
	public class FormatAppearances : System.Collections.IEnumerable {
		/// <summary>
		/// Handle of the native collection, set once by the constructor and visible to subclasses.
		/// </summary>
		protected System.IntPtr m_nHandle = System.IntPtr.Zero;
		internal FormatAppearances( System.IntPtr Handle) { m_nHandle = Handle; }
		/// <summary>
		/// The int return is read as a count or as an element handle, depending on the operation.
		/// Of the callers in this class, only innerList reads the result argument.
		/// </summary>
		[DllImport("expivot.net", EntryPoint = "FAPs")]
		private static extern int FAPs(System.IntPtr Handle, int ID, object P1, object P2, object P3, object P4, ref object result);
		/// <summary>
		/// A zero handle from lookup operation 0 becomes null instead of a wrapper. Each call
		/// builds a fresh wrapper, so two lookups of the same key give equal handles but distinct
		/// objects.
		/// </summary>
		[System.ComponentModel.Description("Returns a specific FormatAppearance of the FormatAppearances collection, giving its key.")]
		public FormatAppearance this[ object Key ] { get{
			object result = null;
			System.IntPtr ptr = (System.IntPtr)FAPs( m_nHandle, 0, Key, null, null, null, ref result );
			return ptr == System.IntPtr.Zero ? null : new FormatAppearance(ptr);
		}}
		[System.ComponentModel.Description("Returns the number of objects in a collection."), System.ComponentModel.Category("Behavior"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public int Count { 
			// The count is the native return value itself; result is not read.
			get { object result = null; return (int)FAPs( m_nHandle, 1, null, null, null, null, ref result ); }
		}
		/// <summary>
		/// Key goes as the first positional argument and Name as the second. The handle the call
		/// returns is wrapped directly.
		/// </summary>
		[System.ComponentModel.Description("Adds a FormatAppearance object to the collection and returns a reference to the newly created o.")]
		public FormatAppearance Add( string Key, object Name ) {
			object result = null;
			return new FormatAppearance((System.IntPtr)FAPs( m_nHandle, 2, Key, Name, null, null, ref result ));
		}
		/// <summary>
		/// Passes null for Name, so the two Add overloads differ only in that argument.
		/// </summary>
		[System.ComponentModel.Description("Adds a FormatAppearance object to the collection and returns a reference to the newly created o.")]
		public FormatAppearance Add( string Key) { return Add(Key, null); }

		[System.ComponentModel.Description("Removes a specific member from the FormatAppearances collection, using its key or its reference.")]
		public void Remove(object Key ) {
			// A null key returns at once without calling native code.
			if ( Key != null ) {
				// Only an object whose exact runtime type is FormatAppearance is swapped for its
				// Key string, which is read from native code first. Any other object, such as a
				// string key, is passed on unchanged.
				if (Key.GetType() == typeof(FormatAppearance))
				{
					FormatAppearance _fap = Key as FormatAppearance;
					Key = _fap.Key;
				}
				object result = null;
				FAPs( m_nHandle, 3, Key, null, null, null, ref result );
			}
		}

		/// <summary>
		/// Operation 4 with no arguments; any return value is ignored.
		/// </summary>
		[System.ComponentModel.Description("Removes all objects in a collection.")]
		public void Clear() {
			object result = null;
			FAPs( m_nHandle, 4, null, null, null, null, ref result );
		}
		/// <summary>
		/// Builds a fresh snapshot. Operation 5 fills result with an array, and each element is
		/// converted to an int and wrapped as a handle. A null result gives an empty list. Each
		/// ToArray or foreach sees the membership at the time of the call, so Add or Remove inside
		/// a foreach does not change the list being enumerated.
		/// </summary>
		protected System.Collections.Generic.List<FormatAppearance> innerList()
		{
			System.Collections.Generic.List<FormatAppearance> list = new System.Collections.Generic.List<FormatAppearance>();
			object result = null;
			 FAPs( m_nHandle, 5, null, null, null, null, ref result );
			if ( result != null )
			{
				System.Array array = result as System.Array;
				foreach ( object h in array )
				{
					// Convert.ToInt32 accepts the element whatever its boxed numeric type; for
					// example, a boxed long 1234 becomes 1234 before it turns into an IntPtr.
					list.Add(new FormatAppearance( (System.IntPtr)System.Convert.ToInt32(h)));
				}
			}
			return list;
		}
		/// <summary>
		/// Copies the snapshot, so changing the returned array does not touch the native
		/// collection.
		/// </summary>
		public FormatAppearance[] ToArray()
		{
			return innerList().ToArray();
		}
		/// <summary>
		/// The enumerator walks a list built just now, so every enumeration yields new wrapper
		/// objects.
		/// </summary>
		public System.Collections.IEnumerator GetEnumerator() {
			return (System.Collections.IEnumerator)innerList().GetEnumerator();
		}
	}

	/// <summary>
	/// Same layout and selectors 0 to 17 as FormatAppearance, but routed through its own FCAP entry
	/// points. Selectors 18 and 19 add the condition expression and its context-menu editing flag.
	/// The two classes share no base type, so an edit to one must be repeated in the other by hand.
	/// </summary>
	public class FormatConditionalAppearance {
		internal FormatConditionalAppearance( System.IntPtr nHandle) { m_nHandle = nHandle; }
		internal System.IntPtr m_nHandle = System.IntPtr.Zero;
		[DllImport("expivot.net", EntryPoint = "FCAPGVar")]	internal static extern void FCAPGVar(System.IntPtr Handle, int ID, ref object Result);
		/// <summary>
		/// Same empty-string starting value as in FormatAppearance, so an unassigned result reads
		/// as "".
		/// </summary>
		private string FCAPGStr(System.IntPtr Handle ,int ID){
			object objRetVal = "";
			FCAPGVar( Handle, ID, ref objRetVal );
			return objRetVal.ToString();
		}
		/// <summary>
		/// A null result maps to 0, and boxed numerics or numeric strings convert through
		/// Convert.ToInt32.
		/// </summary>
		private int FCAPGInt(System.IntPtr Handle ,int ID){
			object objRetVal = null;
			FCAPGVar( Handle, ID, ref objRetVal );
			if ( objRetVal != null )
				return System.Convert.ToInt32( objRetVal );
			return 0;
		}
		/// <summary>
		/// Set entry point; its int return is ignored here.
		/// </summary>
		[DllImport("expivot.net", EntryPoint = "FCAPSVar")]
		private static extern int FCAPSVar(System.IntPtr Handle, int ID, object Value);
		private void FCAPSInt(System.IntPtr Handle ,int ID, int newValue)
		{
			FCAPSVar(Handle, ID, newValue);
		}
		[System.ComponentModel.Description("Indicates the key of the FormatConditionalAppearance object."), System.ComponentModel.Category("Behavior"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual string Key { 
			get {  return FCAPGStr(m_nHandle, 0);  } 
		}
		[System.ComponentModel.Description("Specifies the name of the FormatConditionalAppearance to be displayed on the context menu."), System.ComponentModel.Category("Behavior"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual string Name { 
			get { return FCAPGStr(m_nHandle, 1); }  
			set { FCAPSVar(m_nHandle, 1, value); }
		}
		[System.ComponentModel.Description("Specifies the tooltip of the FormatConditionalAppearance to be displayed when the cursor hovers the object"), System.ComponentModel.Category("Behavior"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual string ToolTip { 
			get { return FCAPGStr(m_nHandle, 2); }  
			set { FCAPSVar(m_nHandle, 2, value); }
		}
		[System.ComponentModel.Description("Renders as bold text."), System.ComponentModel.DefaultValue(true), System.ComponentModel.Category("ConditionalAppearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual bool Bold { 
			// Any nonzero stored value reads as true, and the setter writes 1 or 0.
			get { return ( FCAPGInt(m_nHandle, 3) == 0?false:true ); }  
			set { FCAPSInt(m_nHandle, 3, value ? 1 : 0); }
		}
		[System.ComponentModel.Description("Renders as italic text."), System.ComponentModel.DefaultValue(false), System.ComponentModel.Category("ConditionalAppearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual bool Italic { 
			get { return ( FCAPGInt(m_nHandle, 4) == 0?false:true ); }  
			set { FCAPSInt(m_nHandle, 4, value ? 1 : 0); }
		}
		[System.ComponentModel.Description("Underlines the text."), System.ComponentModel.DefaultValue(false), System.ComponentModel.Category("ConditionalAppearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual bool Underline { 
			get { return ( FCAPGInt(m_nHandle, 5) == 0?false:true ); }  
			set { FCAPSInt(m_nHandle, 5, value ? 1 : 0); }
		}
		[System.ComponentModel.Description("Specifies that the text should appear as strikeout."), System.ComponentModel.DefaultValue(false), System.ComponentModel.Category("ConditionalAppearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual bool StrikeOut { 
			get { return ( FCAPGInt(m_nHandle, 6) == 0?false:true ); }  
			set { FCAPSInt(m_nHandle, 6, value ? 1 : 0); }
		}
		[System.ComponentModel.Description("Indicates the size of the font to display the text."), System.ComponentModel.DefaultValue(0), System.ComponentModel.Category("ConditionalAppearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual int FontSize { 
			get {  return FCAPGInt(m_nHandle, 7);  } 
			set { FCAPSInt(m_nHandle, 7, value); }
		}
		[System.ComponentModel.Description("Retrieves or sets the text's font."), System.ComponentModel.Category("ConditionalAppearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual System.Drawing.Font Font { 
			get {  return System.Drawing.Font.FromHfont( (System.IntPtr)FCAPGInt(m_nHandle, 8));  } 
			// Uses the DeleteObject import declared on FormatAppearance. The same ordering rule
			// applies: the GDI handle is freed only after FCAPSInt returns.
			set { System.IntPtr hFont = value.ToHfont(); FCAPSInt(m_nHandle, 8, (int)hFont); FormatAppearance.DeleteObject(hFont); }
		}
		[System.ComponentModel.Description("Specifies the element's background color."), System.ComponentModel.DefaultValue(0), System.ComponentModel.Category("ConditionalAppearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual System.Drawing.Color BackColor { 
			get {  return System.Drawing.ColorTranslator.FromOle(FCAPGInt(m_nHandle, 9));  } 
			set { FCAPSInt(m_nHandle, 9, System.Drawing.ColorTranslator.ToOle(value)); }
		}
		[System.ComponentModel.Description("Specifies the element's background color."), System.ComponentModel.DefaultValue(0), System.ComponentModel.Category("ConditionalAppearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual int BackColor32 { 
			// Shares selector 9 with BackColor but exposes the raw OLE integer without conversion.
			get {  return FCAPGInt(m_nHandle, 9);  } 
			set { FCAPSInt(m_nHandle, 9, value); }
		}
		[System.ComponentModel.Description("Specifies the element's foreground color."), System.ComponentModel.DefaultValue(0), System.ComponentModel.Category("ConditionalAppearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual System.Drawing.Color ForeColor { 
			get {  return System.Drawing.ColorTranslator.FromOle(FCAPGInt(m_nHandle, 10));  } 
			set { FCAPSInt(m_nHandle, 10, System.Drawing.ColorTranslator.ToOle(value)); }
		}
		[System.ComponentModel.Description("Renders the text with a shadow of specified color."), System.ComponentModel.DefaultValue(0), System.ComponentModel.Category("ConditionalAppearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual System.Drawing.Color Shadow { 
			get {  return System.Drawing.ColorTranslator.FromOle(FCAPGInt(m_nHandle, 11));  } 
			set { FCAPSInt(m_nHandle, 11, System.Drawing.ColorTranslator.ToOle(value)); }
		}
		[System.ComponentModel.Description("Indicates the size of the shadow to be applied on text."), System.ComponentModel.DefaultValue(4), System.ComponentModel.Category("ConditionalAppearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual int ShadowSize { 
			get {  return FCAPGInt(m_nHandle, 12);  } 
			set { FCAPSInt(m_nHandle, 12, value); }
		}
		[System.ComponentModel.Description("Indicates the offset of the shadow to be applied on text."), System.ComponentModel.DefaultValue(2), System.ComponentModel.Category("ConditionalAppearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual int ShadowOffset { 
			get {  return FCAPGInt(m_nHandle, 13);  } 
			set { FCAPSInt(m_nHandle, 13, value); }
		}
		[System.ComponentModel.Description("Renders the text outlined with specified color."), System.ComponentModel.DefaultValue(0), System.ComponentModel.Category("ConditionalAppearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual System.Drawing.Color Outline { 
			get {  return System.Drawing.ColorTranslator.FromOle(FCAPGInt(m_nHandle, 14));  } 
			set { FCAPSInt(m_nHandle, 14, System.Drawing.ColorTranslator.ToOle(value)); }
		}
		[System.ComponentModel.Description("Indicates the size of the outline to be applied on text."), System.ComponentModel.DefaultValue(4), System.ComponentModel.Category("ConditionalAppearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual int OutlineSize { 
			get {  return FCAPGInt(m_nHandle, 15);  } 
			set { FCAPSInt(m_nHandle, 15, value); }
		}
		[System.ComponentModel.Description("Renders the text with a gradient color."), System.ComponentModel.DefaultValue(0), System.ComponentModel.Category("ConditionalAppearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual System.Drawing.Color Gradient { 
			get {  return System.Drawing.ColorTranslator.FromOle(FCAPGInt(m_nHandle, 16));  } 
			set { FCAPSInt(m_nHandle, 16, System.Drawing.ColorTranslator.ToOle(value)); }
		}
		[System.ComponentModel.Description("Indicates the gradient mode to be applied on text."), System.ComponentModel.DefaultValue(0), System.ComponentModel.Category("ConditionalAppearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual int GradientMode { 
			get {  return FCAPGInt(m_nHandle, 17);  } 
			set { FCAPSInt(m_nHandle, 17, value); }
		}
		/// <summary>
		/// The expression string passes unchanged to the native side. Nothing in the managed code
		/// parses or validates it.
		/// </summary>
		[System.ComponentModel.Description("Specifies the conditional expression that determines whether the current format is applied on the pivot's data."), System.ComponentModel.Category("Behavior"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual string Expression { 
			get { return FCAPGStr(m_nHandle, 18); }  
			set { FCAPSVar(m_nHandle, 18, value); }
		}
		[System.ComponentModel.Description("Indicates whether the item of the current conditional-format object in the control's content menu displays/edits the conditional expression, at runtime."), System.ComponentModel.DefaultValue(false), System.ComponentModel.Category("ConditionalAppearance"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public virtual bool ContextEditExpression { 
			// Any nonzero stored value reads as true, and the setter writes 1 or 0.
			get { return ( FCAPGInt(m_nHandle, 19) == 0?false:true ); }  
			set { FCAPSInt(m_nHandle, 19, value ? 1 : 0); }
		}
	}

	/// <summary>
	/// Same operation numbers as FormatAppearances (0 lookup to 5 enumerate), sent through FCAPs.
	/// </summary>
	public class FormatConditionalAppearances : System.Collections.IEnumerable {
		protected System.IntPtr m_nHandle = System.IntPtr.Zero;
		internal FormatConditionalAppearances( System.IntPtr Handle) { m_nHandle = Handle; }
		[DllImport("expivot.net", EntryPoint = "FCAPs")]
		private static extern int FCAPs(System.IntPtr Handle, int ID, object P1, object P2, object P3, object P4, ref object result);
		/// <summary>
		/// A zero handle from the lookup becomes null. Otherwise a new wrapper is built on each
		/// call.
		/// </summary>
		[System.ComponentModel.Description("Returns a specific FormatConditionalAppearance of the FormatConditionalAppearances collection, giving its key.")]
		public FormatConditionalAppearance this[ object Key ] { get{
			object result = null;
			System.IntPtr ptr = (System.IntPtr)FCAPs( m_nHandle, 0, Key, null, null, null, ref result );
			return ptr == System.IntPtr.Zero ? null : new FormatConditionalAppearance(ptr);
		}}
		[System.ComponentModel.Description("Returns the number of objects in a collection."), System.ComponentModel.Category("Behavior"), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)] public int Count { 
			// The count is the native return value; result is not read.
			get { object result = null; return (int)FCAPs( m_nHandle, 1, null, null, null, null, ref result ); }
		}
		/// <summary>
		/// Key, Name and Expression go as the first three positional arguments; the fourth stays
		/// null. The returned handle is wrapped directly.
		/// </summary>
		[System.ComponentModel.Description("Adds a FormatConditionalAppearance object to the collection and returns a reference to the newly created o.")]
		public FormatConditionalAppearance Add( string Key, object Name, object Expression ) {
			object result = null;
			return new FormatConditionalAppearance((System.IntPtr)FCAPs( m_nHandle, 2, Key, Name, Expression, null, ref result ));
		}
		/// <summary>
		/// Passes null for both Name and Expression.
		/// </summary>
		[System.ComponentModel.Description("Adds a FormatConditionalAppearance object to the collection and returns a reference to the newly created o.")]
		public FormatConditionalAppearance Add( string Key) { return Add(Key, null, null); }

		[System.ComponentModel.Description("Removes a specific member from the FormatConditionalAppearances collection, using its key or its reference.")]
		public void Remove(object Key ) {
			// A null key returns without calling native code.
			if ( Key != null ) {
				// Only an object whose exact runtime type is FormatConditionalAppearance is
				// replaced by its Key string. Any other key object goes through unchanged.
				if (Key.GetType() == typeof(FormatConditionalAppearance))
				{
					FormatConditionalAppearance _fcap = Key as FormatConditionalAppearance;
					Key = _fcap.Key;
				}
				object result = null;
				FCAPs( m_nHandle, 3, Key, null, null, null, ref result );
			}
		}

		/// <summary>
		/// Operation 4 with no arguments.
		/// </summary>
		[System.ComponentModel.Description("Removes all objects in a collection.")]
		public void Clear() {
			object result = null;
			FCAPs( m_nHandle, 4, null, null, null, null, ref result );
		}
		/// <summary>
		/// Same snapshot approach as FormatAppearances.innerList. A null result gives an empty
		/// list, and each element becomes a new wrapper on every call.
		/// </summary>
		protected System.Collections.Generic.List<FormatConditionalAppearance> innerList()
		{
			System.Collections.Generic.List<FormatConditionalAppearance> list = new System.Collections.Generic.List<FormatConditionalAppearance>();
			object result = null;
			 FCAPs( m_nHandle, 5, null, null, null, null, ref result );
			if ( result != null )
			{
				System.Array array = result as System.Array;
				foreach ( object h in array )
				{
					list.Add(new FormatConditionalAppearance( (System.IntPtr)System.Convert.ToInt32(h)));
				}
			}
			return list;
		}
		public FormatConditionalAppearance[] ToArray()
		{
			return innerList().ToArray();
		}
		public System.Collections.IEnumerator GetEnumerator() {
			return (System.Collections.IEnumerator)innerList().GetEnumerator();
		}
	}

	/// <summary>
	/// Skin table of the control. Every member calls WAppInt with an operation number (1 add, 2
	/// remove, 3 clear, 5 set render type, -5 read it), a skin ID and an optional value.
	/// </summary>
	public class Appearance {
		protected System.IntPtr m_nHandle = System.IntPtr.Zero;
		internal Appearance( System.IntPtr Handle) { m_nHandle = Handle; }
		/// <summary>
		/// The int return becomes a bool in Add and a uint in RenderType, and is ignored by Remove
		/// and Clear.
		/// </summary>
		[DllImport("expivot.net", EntryPoint = "WAppInt")]
		private static extern int WAppInt(System.IntPtr Handle, int ID, int Property, object Value );
		/// <summary>
		/// Any nonzero native return counts as success. The skin object goes to native code as
		/// given.
		/// </summary>
		[System.ComponentModel.Description("Adds or replaces a skin object to the control.")]
		public virtual bool Add(int ID, object Skin )
		{
			return (WAppInt(m_nHandle, 1, ID, Skin) == 0)?false:true;
		}
		/// <summary>
		/// String overload, chosen at compile time for string arguments. Both overloads end in the
		/// same operation-1 call.
		/// </summary>
		[System.ComponentModel.Description("Adds or replaces a skin object to the control.")]
		public virtual bool Add(int ID, string Skin )
		{
			return (WAppInt(m_nHandle, 1, ID, Skin) == 0)?false:true;
		}
		/// <summary>
		/// Any status the native call returns is ignored.
		/// </summary>
		[System.ComponentModel.Description("Removes a specific skin from the control")]
		public virtual void Remove(int ID)
		{
			WAppInt(m_nHandle, 2, ID, null);
		}
		/// <summary>
		/// Passes 0 as the ID because operation 3 applies to every skin.
		/// </summary>
		[System.ComponentModel.Description("Removes all skins in the control")]
		public virtual void Clear()
		{
			WAppInt(m_nHandle, 3, 0, null);
		}
		[System.ComponentModel.Description("Specifies the way colored EBN objects are displayed on the component.")]
		public virtual uint RenderType { 
			get{return (uint)WAppInt(m_nHandle, -5, 0, null); } 
			set{ WAppInt(m_nHandle, 5, 0, value); } 
		}
	}
}
