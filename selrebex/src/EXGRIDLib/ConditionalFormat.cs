using System;
using System.Runtime.InteropServices;
namespace selrebex.EXGRIDLib
{
	/// <summary>
	/// Retrieves or sets the conditional format associated with the grid. 
	/// Use the ConditionalFormats property to get or create ConditionalFormat objects.
	/// </summary>
	public class ConditionalFormat
	{


		#region API Functions
		/// <summary>
		/// Reads a property of one conditional format, selected by ID (0 to 13 in this class).
		/// </summary>
		[DllImport("exgrid.net", EntryPoint="WCFmtGVar")]
		private static extern void WCFmtGVar(IntPtr Handle, int ID, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Result);

		/// <summary>
		/// Writes a property selected by ID. A null Value is used for the clear actions.
		/// </summary>
		[DllImport("exgrid.net", EntryPoint="WCFmtSVar")]
		private static extern void WCFmtSVar(IntPtr Handle, int ID, [In, Out, MarshalAs(UnmanagedType.Struct)] object Value);
		#endregion
 

		/// <summary>
		/// Internal so that ConditionalFormats can match objects by handle in find.
		/// </summary>
		internal IntPtr m_nHandle= System.IntPtr.Zero;
		internal ConditionalFormat( IntPtr Handle )
		{
			m_nHandle= Handle;
		}

		/// <summary>
		/// Indicates the expression being used in the conditional format
		/// </summary>
		/// 
		[System.ComponentModel.Description("Indicates the expression being used in the conditional format")]
 		public virtual string Expression
		{
			get
			{
				object nRet = null;
				// ID 0 is the expression text.
				WCFmtGVar( m_nHandle, 0, ref nRet );
				// ToString on a null result would throw NullReferenceException.
				return nRet.ToString();
			}
			set
			{
				WCFmtSVar( m_nHandle, 0, value );
			}
		}

		/// <summary>
		/// Specifies whether the conditional format should appear in bold.
		/// </summary>
		[System.ComponentModel.Description("Bolds the objects that match the condition."), System.ComponentModel.DefaultValue(false)]
		public virtual bool Bold
		{
			get
			{
				object nRet = null;
				WCFmtGVar( m_nHandle, 1, ref nRet );
				// Unboxing throws if the native side returns anything but a bool. The same applies
				// to the other bool getters.
				return (bool)nRet;
			}
			set
			{
				WCFmtSVar( m_nHandle, 1, value );
			}
		}

		/// <summary>
		/// Specifies whether the conditional format should appear in italic.
		/// </summary>
		[System.ComponentModel.DefaultValue(false), System.ComponentModel.Description("Specifies whether the objects that match the condition should appear in italic.")]
		public virtual bool Italic
		{
			get
			{
				object nRet = null;
				WCFmtGVar( m_nHandle, 2, ref nRet );
				return (bool)nRet;
			}
			set
			{
				WCFmtSVar( m_nHandle, 2, value );
			}
		}

		/// <summary>
		/// Specifies whether the conditional format should appear in strikeout.
		/// </summary>
		[System.ComponentModel.Description("Specifies whether the objects that match the condition should appear in strikeout."), System.ComponentModel.DefaultValue(false)]
		public virtual bool StrikeOut
		{
			get
			{
				object nRet = null;
				WCFmtGVar( m_nHandle, 3, ref nRet );
				return (bool)nRet;
			}
			set
			{
				WCFmtSVar( m_nHandle, 3, value );
			}
		}

		/// <summary>
		/// Specifies whether the conditional format should appear in underline.
		/// </summary>
		[System.ComponentModel.DefaultValue(false), System.ComponentModel.Description("Underlines the objects that match the condition.")]
		public virtual bool Underline
		{
			get
			{
				object nRet = null;
				WCFmtGVar( m_nHandle, 4, ref nRet );
				return (bool)nRet;
			}
			set
			{
				WCFmtSVar( m_nHandle, 4, value );
			}
		}

		/// <summary>
		/// Gets or sets the back color for the conditional format. 
		/// </summary>
		[System.ComponentModel.Category("Appearance"),System.ComponentModel.Description("Retrieves or sets the background color for objects that match the condition.")]
		public virtual System.Drawing.Color BackColor
		{
			get
			{
				object nRet = null;
				WCFmtGVar( m_nHandle, 5, ref nRet );
				// Colors are stored as OLE integers. This getter and BackColor32 both read ID 5,
				// so the two properties are views of the same value.
				return System.Drawing.ColorTranslator.FromOle((int)nRet);
			}
			set
			{
				// Converted to an OLE color before storing. Clearing must use ClearBackColor (ID
				// 7), not a color value.
				WCFmtSVar( m_nHandle, 5, System.Drawing.ColorTranslator.ToOle(value));
			}
		}

		/// <summary>
		/// Background color as a raw OLE integer, using the same slot as BackColor.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the background color for objects that match the condition."), System.ComponentModel.Category("Appearance")]
		public virtual int BackColor32
		{
			get
			{
				object nRet = null;
				WCFmtGVar( m_nHandle, 5, ref nRet );
				// Unboxing to int throws if the color was cleared and the native side returns a
				// non-int variant.
				return (int)nRet;
			}
			set
			{
				WCFmtSVar( m_nHandle, 5, value);
			}
		}

		/// <summary>
		/// Gets or sets the fore color for the conditional format. 
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the foreground color for objects that match the condition."), System.ComponentModel.Category("Appearance")]
		public virtual System.Drawing.Color ForeColor
		{
			get
			{
				object nRet = null;
				WCFmtGVar( m_nHandle, 6, ref nRet );
				// ForeColor uses ID 6. It has no raw 32-bit counterpart.
				return System.Drawing.ColorTranslator.FromOle((int)nRet);
			}
			set
			{
				WCFmtSVar( m_nHandle, 6, System.Drawing.ColorTranslator.ToOle(value));
			}
		}

		/// <summary>
		/// Clears the background color.
		/// </summary>
		[System.ComponentModel.Description("Clears the background color.")]
		public virtual void ClearBackColor()
		{
			// ID 7 is an action that clears the background color. The null value is ignored.
			WCFmtSVar( m_nHandle, 7, null );
		}

		/// <summary>
		/// Clears the fore color.
		/// </summary>
		[System.ComponentModel.Description("Clears the foreground color.")]
		public virtual void ClearForeColor()
		{
			// ID 8 clears the foreground color.
			WCFmtSVar( m_nHandle, 8, null );
		}

		/// <summary>
		/// Specifies whether the conditional format should be applied.
		/// </summary>
		[System.ComponentModel.DefaultValue(true), System.ComponentModel.Description("Specifies whether the condition is enabled or disabled.")]
		public virtual bool Enabled
		{
			get
			{
				object nRet = null;
				WCFmtGVar( m_nHandle, 9, ref nRet );
				return (bool)nRet;
			}
			set
			{
				WCFmtSVar( m_nHandle, 9, value );
			}
		}

		/// <summary>
		/// Gets or sets the Font for the conditional format. 
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the font for objects that match the criteria."), System.ComponentModel.Category("Appearance")]
		public virtual System.Drawing.Font Font
		{
			get
			{
				object nRet = null;
				WCFmtGVar( m_nHandle, 10, ref nRet );
				// The native value is treated as a GDI font handle and converted to a new Font.
				return System.Drawing.Font.FromHfont(new IntPtr((int)nRet));
			}
			set
			{
				// ToHfont creates a new GDI handle, which is passed as an int and then deleted.
				IntPtr hFont = value.ToHfont();
				WCFmtSVar( m_nHandle, 10, (int)hFont);
				Items.DeleteObject(hFont);
			}
		}

		/// <summary>
		/// Gets or sets the ApplyTo for the conditional format. 
		/// </summary>
		[System.ComponentModel.DefaultValue(FormatApplyToEnum.exFormatToItems), System.ComponentModel.Description("Specifies whether the format is applied to items or columns.")]
		public virtual FormatApplyToEnum ApplyTo
		{
			get
			{
				object nRet = null;
				WCFmtGVar( m_nHandle, 11, ref nRet );
				// Unboxing to the enum needs the variant to hold an int.
				return (FormatApplyToEnum)nRet;
			}
			set
			{
				WCFmtSVar( m_nHandle, 11, value );
			}
		}

		/// <summary>
		/// Returns a value that determines whether the expression is valid.
		/// </summary>
		[System.ComponentModel.Description("Checks whether the expression is syntactically correct.")]
		public virtual bool Valid
		{
			get
			{
				object nRet = null;
				// ID 12 is read-only. It reports whether the expression parses.
				WCFmtGVar( m_nHandle, 12, ref nRet );
				return (bool)nRet;
			}
		}

		/// <summary>
		/// Specifies the key of the element.
		/// </summary>
		[System.ComponentModel.Description("Indicates the key of the element.")]
		public virtual object Key
		{
			get
			{
				object nRet = null;
				WCFmtGVar( m_nHandle, 13, ref nRet );
				// ID 13 returns the key given to Add, as an untyped variant.
				return nRet;
			}

		}
	}
}
