using System;
using System.ComponentModel;
using System.Runtime.InteropServices;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Drawing;
using System.Reflection;

namespace selrebex.EXCONTEXTMENULib
{
	/// <summary>
	/// Managed facade over a native context-menu engine; every property is a dispatch call on
	/// m_nHandle, so nothing is cached here apart from the background image and the child wrappers.
	/// </summary>
	public class excontextmenu : System.ComponentModel.Component
	{
		internal const string netFile = "excontextmenu.net";
		/// <summary>
		/// Identifiers the native engine expects; the negative values are the standard OLE dispatch
		/// ids for stock properties, and changing any number breaks the mapping.
		/// </summary>
		private enum DISPIDs : int
		{
			DISPID_REFRESH = -550,
			DISPID_BACKGROUNDIMAGE = -523,
			DISPID_APPEARANCE = -520,
			DISPID_FORECOLOR = -513,
			DISPID_FONT = -512,
			DISPID_BACKCOLOR = -501,
			DISPID_SELECT = 1,
			DISPID_FLATBACKCOLOR = 0x00000002,
			DISPID_SELFORECOLOR = 0x00000003,
			DISPID_SELBACKCOLOR = 0x00000004,
			DISPID_VAPPEARANCE = 0x00000005,
			DISPID_BACKGROUND = 0x00000006,
			DISPID_USEVISTHEME = 0x00000007,
			DISPID_VISIBILITY = 0x00000008,
			DISPID_MENUAPPEARANCE = 0x00000009,
			DISPID_DEBUG = 0x0000000a,
			DISPID_PICTUREDISPLAY = 0x0000000b,
			DISPID_VERSION = 0x0000000C,
			DISPID_IMAGES = 0x0000000d,
			DISPID_TOOLTIPDELAY = 0x0000000e,
			DISPID_TOOLTIPPOPDELAY = 0x0000000f,
			DISPID_REPLACEICON = 0x00000010,
			DISPID_TOOLTIPWIDTH = 0x00000011,
			DISPID_TOOLTIPFONT = 0x00000012,
			DISPID_SHOWPOPUPEFFECT = 0x00000013,
			DISPID_ALLOWTOOLTIP = 0x00000014,
			DISPID_ALLOWTOGGLERADIO = 0x00000015,
			DISPID_SHOWCHECKEDASSELECTED = 0x00000016,
			DISPID_CLOSEONCLICK = 0x00000017,
			DISPID_GETHTMLPICTURE = 0x00000018,
			DISPID_SETHTMLPICTURE = 0x00000019,
			DISPID_CURSOR = 0x0000001a,
			DISPID_ITEMS = 0x0000001b,
			DISPID_GET = 0x0000001c,
			DISPID_GETCHECKED = 0x0000001d,
			DISPID_GETUNCHECKED = 0x0000001e,
			DISPID_GETRADIO = 0x0000001f,
			DISPID_ISEARCH = 0x00000020,
			DISPID_SHOWPOPUPARROW = 0x00000021,
			DISPID_FLATIMAGEWIDTH = 0x00000022,
			DISPID_SHOWCHECKEDASSELECTEDTRANSPARENCY = 0x00000023,
			DISPID_LOCALAPPEARANCE = 0x00000024,
			DISPID_NOTIFIER = 0x00000025,
			DISPID_TEMPLATE = 0x00000026,
			DISPID_TEMPLATEDEF = 0x00000027,
			DISPID_EXTEMPLATE = 0x00000028,
			DISPID_EVENTPARAM = 0x00000029,
			DISPID_TOSTRING = 0x0000002a,
			DISPID_ATTACHTEMPLATE = 0x0000002b,
		}

		[DllImport(netFile, EntryPoint = "CallC")]
		private extern static System.IntPtr CallC(int Option, System.IntPtr Handle, object Object);

		[DllImport(netFile, EntryPoint = "WRSVar")]
		private extern static void WRSVar(int ID, object Value);

		[DllImport(netFile, EntryPoint = "PGVar")]
		private extern static void PGVar(System.IntPtr Handle, DISPIDs ID, int Property, ref object Result);

		[DllImport(netFile, EntryPoint = "PSVar")]
		private extern static void PSVar(System.IntPtr Handle, DISPIDs ID, int Property, object Value);

		[DllImport(netFile, EntryPoint = "PCVar")]
		private extern static void PCVar(System.IntPtr Handle, DISPIDs ID, object P1, object P2, object P3, object P4, ref object Result);

		[DllImport(netFile, EntryPoint = "PGInt2")]
		private extern static int PGInt2(System.IntPtr Handle, DISPIDs ID, int Property);

		[DllImport(netFile, EntryPoint = "PSInt2")]
		private extern static void PSInt2(System.IntPtr Handle, DISPIDs ID, int Property, int Value);

		[DllImport("gdi32.dll")]
		private extern static bool DeleteObject(System.IntPtr hObject);

		/// <summary>
		/// Reads a scalar property through the variant call and converts it to int.
		/// </summary>
		private static int PGInt(System.IntPtr Handle, DISPIDs ID)
		{
			object r = null;
			PGVar(Handle, ID, 0, ref r);
			// A null result from the engine reads as 0, so unset properties come back as 0, which
			// the colour getters turn into black.
			if (r != null) return Convert.ToInt32(r);
			return 0;
		}
		private static void PSInt(System.IntPtr Handle, DISPIDs ID, int value)
		{
			PSVar(Handle, ID, 0, value);
		}

		protected System.IntPtr m_nHandle = IntPtr.Zero;

		/// <summary>
		/// Event payloads are wrappers around native item handles, not copies of item state.
		/// </summary>
		public delegate void CheckItemEventHandler(object sender, Item Itm);
		public delegate void EditChangeItemEventHandler(object sender, Item Itm);
		public delegate void OleEventEventHandler(object sender, Item Itm, OleEvent Ev);
		public delegate void SelectItemEventHandler(object sender, Item Itm);
		public delegate void UncheckItemEventHandler(object sender, Item Itm);

		/// <summary>
		/// Initializes a new instance of the excontextmenu class.
		/// </summary>
		public excontextmenu()
		{
			// Option 0 creates the native instance and passes this wrapper so the engine can reach
			// back to it, for example to raise the on* event methods.
			m_nHandle = CallC(0, IntPtr.Zero, this);
			// The Items and Appearance wrappers hold handles that are read once, at construction,
			// so they only stay valid as long as m_nHandle does.
			m_pItems = new Items((System.IntPtr)PGInt(m_nHandle, DISPIDs.DISPID_ITEMS));
			m_pAppearance = new Appearance((System.IntPtr)PGInt(m_nHandle, DISPIDs.DISPID_VAPPEARANCE));
		}

		protected override void Dispose(bool disposing)
		{
			// The event template is detached before the native object is released so that no
			// script event can arrive on a released handle.
			if (m_ObjectEventTemplate != null)
				m_ObjectEventTemplate.DettachTemplate();
			m_pAppearance = null;
			m_pItems = null;
			// Option 2 releases the native instance; its return value replaces m_nHandle, so later
			// calls use whatever handle the engine returns.
			m_nHandle = CallC(2, m_nHandle, null);
			base.Dispose(disposing);
		}

		#region Properties and Methods

		protected Items m_pItems;
		protected Appearance m_pAppearance;

		#region Design properties

		/// <summary>
		/// Specifies the control's runtime key.
		/// </summary>
		[Description("Specifies the control's runtime key.")]
		public static object RuntimeKey
		{
			set
			{
				// Static, so the key is written once for the whole native library, not per
				// instance, and it is meant to be set before instances are created.
				WRSVar(0, (value));
			}
		}

		/// <summary>
		/// Displays the shortcut menu at the specified location and tracks the selection of items on the menu.
		/// </summary>
		[Description("Displays the shortcut menu at the specified location and tracks the selection of items on the menu.")]
		public virtual int Select(object Flags, object X, object Y)
		{
			object r = null;
			// Null arguments are passed through so the engine can apply its own default flags and
			// position.
			PCVar(m_nHandle, DISPIDs.DISPID_SELECT, Flags, X, Y, null, ref r);
			if (r != null) return Convert.ToInt32(r);
			return 0;
		}

		/// <summary>
		/// Displays the shortcut menu at the specified location and tracks the selection of items on the menu.
		/// </summary>
		[Description("Displays the shortcut menu at the specified location and tracks the selection of items on the menu.")]
		public virtual int Select()
		{
			return Select(null, null, null);
		}

		/// <summary>
		/// Specifies the control's background color.
		/// </summary>
		[Description("Specifies the control's background color.")]
		[Category("Appearance")]
		[DefaultValue(16777215)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public virtual System.Drawing.Color BackColor
		{
			get
			{
				// Colours cross as OLE values; ColorTranslator maps the high-bit values used as
				// defaults, such as 0x8000000D, to system colours.
				return ColorTranslator.FromOle(PGInt(m_nHandle, (DISPIDs)DISPIDs.DISPID_BACKCOLOR));
			}
			set
			{
				PSInt(m_nHandle, (DISPIDs)DISPIDs.DISPID_BACKCOLOR, ColorTranslator.ToOle(value));
			}
		}
		/// <summary>
		/// Specifies the control's background color.
		/// </summary>
		[Description("Specifies the control's background color.")]
		[Category("Appearance")]
		[DefaultValue(0)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public virtual System.Drawing.Color ForeColor
		{
			get
			{
				return ColorTranslator.FromOle(PGInt(m_nHandle, (DISPIDs)DISPIDs.DISPID_FORECOLOR));
			}
			set
			{
				PSInt(m_nHandle, (DISPIDs)DISPIDs.DISPID_FORECOLOR, ColorTranslator.ToOle(value));
			}
		}
		/// <summary>
		/// Specifies the color to left part of the menu.
		/// </summary>
		[Description("Specifies the color to left part of the menu.")]
		[Category("Appearance")]
		[DefaultValue(0x808080)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public virtual System.Drawing.Color FlatBackColor
		{
			get
			{
				return ColorTranslator.FromOle(PGInt(m_nHandle, DISPIDs.DISPID_FLATBACKCOLOR));
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_FLATBACKCOLOR, ColorTranslator.ToOle(value));
			}
		}
		/// <summary>
		/// Specifies the color to left part of the menu.
		/// </summary>
		[Description("Specifies the color to left part of the menu.")]
		[Category("Appearance")]
		[DefaultValue(0x808080)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public virtual int FlatBackColor32
		{
			get
			{
				// Same value as FlatBackColor, but as the raw OLE integer, so system-colour values
				// can be set without going through Color.
				return PGInt(m_nHandle, DISPIDs.DISPID_FLATBACKCOLOR);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_FLATBACKCOLOR, value);
			}
		}
		/// <summary>
		/// Retrieves or sets a value that indicates the selection foreground color.
		/// </summary>
		[Description("Retrieves or sets a value that indicates the selection foreground color.")]
		[Category("Appearance")]
		[DefaultValue(0x8000000E)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public virtual System.Drawing.Color SelForeColor
		{
			get
			{
				return ColorTranslator.FromOle(PGInt(m_nHandle, DISPIDs.DISPID_SELFORECOLOR));
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_SELFORECOLOR, ColorTranslator.ToOle(value));
			}
		}
		/// <summary>
		/// Retrieves or sets a value that indicates the selection background color.
		/// </summary>
		[Description("Retrieves or sets a value that indicates the selection background color.")]
		[Category("Appearance")]
		[DefaultValue(0x8000000D)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public virtual System.Drawing.Color SelBackColor
		{
			get
			{
				return ColorTranslator.FromOle(PGInt(m_nHandle, DISPIDs.DISPID_SELBACKCOLOR));
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_SELBACKCOLOR, ColorTranslator.ToOle(value));
			}
		}
		/// <summary>
		/// Retrieves or sets a value that indicates the selection background color.
		/// </summary>
		[Description("Retrieves or sets a value that indicates the selection background color.")]
		[Category("Appearance")]
		[DefaultValue(0x8000000D)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public virtual int SelBackColor32
		{
			get
			{
				// Raw OLE integer form of SelBackColor, sharing the same dispatch id.
				return PGInt(m_nHandle, DISPIDs.DISPID_SELBACKCOLOR);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_SELBACKCOLOR, value);
			}
		}
		/// <summary>
		/// Retrieves the control's appearance.
		/// </summary>
		[Description("Retrieves the control's appearance.")]
		[Browsable(false)]
		public virtual Appearance VisualAppearance
		{
			get
			{
				return m_pAppearance;
			}
		}
		/// <summary>
		/// Returns or sets a value that indicates the background color for parts in the control.
		/// </summary>
		[Description("Returns or sets a value that indicates the background color for parts in the control.")]
		public virtual System.Drawing.Color get_Background(BackgroundPartEnum Part)
		{
			return ColorTranslator.FromOle(PGInt2(m_nHandle, DISPIDs.DISPID_BACKGROUND, ((int)Part)));
		}

		/// <summary>
		/// Returns or sets a value that indicates the background color for parts in the control.
		/// </summary>
		[Description("Returns or sets a value that indicates the background color for parts in the control.")]
		public virtual int get_Background32(BackgroundPartEnum Part)
		{
			return PGInt2(m_nHandle, DISPIDs.DISPID_BACKGROUND, ((int)Part));
		}

		/// <summary>
		/// Returns or sets a value that indicates the background color for parts in the control.
		/// </summary>
		[Description("Returns or sets a value that indicates the background color for parts in the control.")]
		public virtual void set_Background(BackgroundPartEnum Part, System.Drawing.Color pVal)
		{
			PSInt2(m_nHandle, DISPIDs.DISPID_BACKGROUND, ((int)Part), ColorTranslator.ToOle(pVal));
		}

		/// <summary>
		/// Returns or sets a value that indicates the background color for parts in the control.
		/// </summary>
		[Description("Returns or sets a value that indicates the background color for parts in the control.")]
		public virtual void set_Background32(BackgroundPartEnum Part, int pVal)
		{
			PSInt2(m_nHandle, DISPIDs.DISPID_BACKGROUND, ((int)Part), pVal);
		}
		/// <summary>
		/// Retrieves or sets the control's appearance.
		/// </summary>
		[Description("Retrieves or sets the control's appearance.")]
		[Category("Appearance")]
		[DefaultValue(MenuBorderEnum.ShadowBorder)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public virtual MenuBorderEnum Appearance
		{
			get
			{
				return (MenuBorderEnum)PGInt(m_nHandle, DISPIDs.DISPID_APPEARANCE);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_APPEARANCE, ((int)value));
			}
		}
		/// <summary>
		/// Specifies whether the control uses the current visual theme to display certain UI parts.
		/// </summary>
		[Description("Specifies whether the control uses the current visual theme to display certain UI parts.")]
		[Category("Appearance")]
		[DefaultValue(UIVisualThemeEnum.exDefaultVisualTheme)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public virtual UIVisualThemeEnum UseVisualTheme
		{
			get
			{
				return (UIVisualThemeEnum)PGInt(m_nHandle, DISPIDs.DISPID_USEVISTHEME);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_USEVISTHEME, ((int)value));
			}
		}
		/// <summary>
		/// Specify the popup's visibility in percents: 90% is barely visible, and 10% is nearly opaque.
		/// </summary>
		[Description("Specify the popup's visibility in percents: 90% is barely visible, and 10% is nearly opaque.")]
		[Category("Appearance")]
		[DefaultValue(100)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public virtual int Visibility
		{
			get
			{
				return PGInt(m_nHandle, DISPIDs.DISPID_VISIBILITY);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_VISIBILITY, value);
			}
		}
		/// <summary>
		/// Retrieves or sets a value that indicates the menu's appearance.
		/// </summary>
		[Description("Retrieves or sets a value that indicates the menu's appearance.")]
		[Category("Appearance")]
		[DefaultValue(MenuAppearanceEnum.exMenuFlat)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public virtual MenuAppearanceEnum MenuAppearance
		{
			get
			{
				return (MenuAppearanceEnum)PGInt(m_nHandle, DISPIDs.DISPID_MENUAPPEARANCE);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_MENUAPPEARANCE, ((int)value));
			}
		}
		/// <summary>
		/// Retrieves or sets a value that indicating whether the item's identifier is visible.
		/// </summary>
		[Description("Retrieves or sets a value that indicating whether the item's identifier is visible.")]
		[DefaultValue(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		[Category("Misc")]
		public virtual bool Debug
		{
			get
			{
				// Any nonzero native value reads as true; setting writes only 0 or 1.
				return !(PGInt(m_nHandle, DISPIDs.DISPID_DEBUG) == 0);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_DEBUG, ((value) ? 1 : 0));
			}
		}
		/// <summary>
		/// Specifies the control's version
		/// </summary>
		[Description("Specifies the control's version")]
		[Category("Misc")]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public virtual string Version
		{
			get
			{
				object r = null;
				PGVar(m_nHandle, DISPIDs.DISPID_VERSION, 0, ref r);
				// The native result is dereferenced without a null check, so this getter throws if
				// the engine returns no version.
				string name = r.ToString();
				char dot = '.', dash = '/';
				string buildRelease = "", buildNumber = "";
				Type type = GetType();
				if (type != null)
				{
					Assembly assembly = type.Assembly;
					if (assembly != null)
					{
						object[] attributes = assembly.GetCustomAttributes(typeof(System.Reflection.AssemblyFileVersionAttribute), true);
						if ((attributes != null) && (attributes.Length != 0))
						{
							System.Reflection.AssemblyFileVersionAttribute attBuild = attributes[0]
								as System.Reflection.AssemblyFileVersionAttribute;
							if (attBuild != null)
								buildRelease = attBuild.Version;
						}
						System.Reflection.AssemblyName assName = assembly.GetName();
						if (assName != null)
						{
							buildNumber = assName.Version.ToString();
						}
					}
				}
				if (buildRelease.Length != 0)
				{
					string[] vers = name.Split(new char[] { dot });
					string[] build = buildRelease.Split(new char[] { '.' });
					string name2 = "";
					int i = 0, cnt;
					cnt = Math.Min(vers.Length, build.Length);
					for (i = 0; i < cnt; i++)
					{
						if (i > 0)
							name2 += dot;
						name2 += vers[i];
						if (vers[i] != build[i])
							name2 += dash + build[i];
					}
					// Parts of the native version beyond the length of the file version are
					// appended unchanged, so no native part is dropped.
					for (i = cnt; i < vers.Length; i++)
					{
						name2 += dot + vers[i];
					}
					name = name2;
				}
				// The pointer width in bits is always appended, so a 64-bit process adds ".64" and
				// a 32-bit one ".32", followed by the assembly version in parentheses when it is
				// known.
				name += dot;
				name += (IntPtr.Size * 8).ToString();
				if (buildNumber.Length != 0)
					name += " (" + buildNumber + ")";
				return name;
			}
		}
		
		/// <summary>
		/// Retrieves or sets the control's font.
		/// </summary>
		[Description("Retrieves or sets the control's font")]
		[Category("Appearance")]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual System.Drawing.Font Font
		{
			get
			{
				object r = null;
				PGVar(m_nHandle, DISPIDs.DISPID_FONT, 0, ref r);
				// r is unboxed straight to int, so a null or non-int result from the engine throws
				// here instead of giving a default font.
				return System.Drawing.Font.FromHfont(new System.IntPtr(((int)r)));
			}
			set
			{
				// A new HFONT is created on every set, handed to the engine as a 32-bit value and
				// then deleted; value must not be null.
				System.IntPtr hFont = value.ToHfont();
				PSVar(m_nHandle, DISPIDs.DISPID_FONT, 0, (int)hFont);
				DeleteObject(hFont);
			}
		}
		

		/// <summary>
		/// Refreshes the contextmenu preview.
		/// </summary>
		[Description("Refreshes the contextmenu preview.")]
		public virtual void Refresh()
		{
			object r = null;
			PCVar(m_nHandle, DISPIDs.DISPID_REFRESH, null, null, null, null, ref r);
		}
		/// <summary>
		/// Sets the control's image list at runtime.
		/// </summary>
		[Description("Sets the control's image list at runtime.")]
		public virtual void Images(object Handle)
		{
			// A null argument is ignored; the engine is not called and the current image list
			// stays as it is.
			if (Handle != null)
			{
				object r = null;
				System.IntPtr h = IntPtr.Zero;
				if (Handle.GetType()==typeof(System.Windows.Forms.ImageList))
				{
					h = ((System.Windows.Forms.ImageList)Handle).Handle;
				}
				else if (Handle.GetType()==typeof(System.IntPtr))
				{
					h = (System.IntPtr)Handle;
				}
				// The handle goes across as a 64-bit number so that it is not cut off in a 64-bit
				// process.
				object o = h.ToInt64();
				// When the argument is neither an ImageList nor an IntPtr, or its handle is zero,
				// its text form is sent instead, so a string or other value reaches the engine as
				// a string.
				if (h == IntPtr.Zero) o = Handle.ToString();
				PCVar(m_nHandle, DISPIDs.DISPID_IMAGES, o, null, null, null, ref r);
			}
		}
		/// <summary>
		/// Adds a new icon, replaces an icon or clears the contextmenu's image list.
		/// </summary>
		[Description("Adds a new icon, replaces an icon or clears the contextmenu's image list.")]
		public virtual int ReplaceIcon(object Icon, object Index)
		{
			object r = null;
			PCVar(m_nHandle, DISPIDs.DISPID_REPLACEICON, Icon, Index, null, null, ref r);
			// A direct unbox, unlike the Convert.ToInt32 used elsewhere, so a non-int result
			// throws InvalidCastException.
			if (r != null) return ((int)r);
			return 0;
		}
		/// <summary>
		/// Specifies the background image.
		/// </summary>
		[Description("Specifies the background image.")]
		[Category("Appearance")]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public virtual System.Drawing.Image BackgroundImage
		{
			get
			{
				return m_spBackgroundImage;
			}
			set
			{
				m_spBackgroundImage = value;
				System.IntPtr h = IntPtr.Zero;
				// Only an exact Bitmap type yields a native bitmap; any other Image, or null,
				// sends a zero handle, while the managed getter still returns the object that was
				// assigned.
				if ((value != null) && (value.GetType() == typeof(System.Drawing.Bitmap)))
				{
					System.Drawing.Bitmap pBmp = value as System.Drawing.Bitmap;
					// GetHbitmap creates a new GDI bitmap on every assignment, and this wrapper
					// never frees it.
					h = pBmp.GetHbitmap();
				}
				// The HBITMAP is narrowed to int before crossing, the same 32-bit assumption used
				// for the other handles.
				PSInt(m_nHandle, DISPIDs.DISPID_BACKGROUNDIMAGE, (int)h);
			}
		}
		/// <summary>
		/// Specifies how the background image is arranged on the control
		/// </summary>
		[Description("Specifies how the background image is arranged on the control")]
		[Category("Appearance")]
		[DefaultValue(PictureDisplayEnum.Tile)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public virtual PictureDisplayEnum BackgroundImageLayout
		{
			get
			{
				return (PictureDisplayEnum)PGInt(m_nHandle, DISPIDs.DISPID_PICTUREDISPLAY);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_PICTUREDISPLAY, ((int)value));
			}
		}
		/// <summary>
		/// Adds or replaces a picture in HTML captions
		/// </summary>
		[Description("Adds or replaces a picture in HTML captions")]
		public virtual object get_HTMLPicture(string Key)
		{
			object r = null;
			PCVar(m_nHandle, DISPIDs.DISPID_GETHTMLPICTURE, Key, null, null, null, ref r);
			return r;
		}

		/// <summary>
		/// Adds or replaces a picture in HTML captions.
		/// </summary>
		[Description("Adds or replaces a picture in HTML captions.")]
		public virtual void set_HTMLPicture(string Key, object pVal)
		{
			// The picture is passed through IPDH.TRYImage before it goes to the engine, and is
			// handed over in the ref result slot, not as an argument.
			object s = IPDH.TRYImage(pVal);
			PCVar(m_nHandle, DISPIDs.DISPID_SETHTMLPICTURE, Key, null, null, null, ref s);
		}
		/// <summary>
		/// Specifies the time in ms that passes before the ToolTip appears.
		/// </summary>
		[Description("Specifies the time in ms that passes before the ToolTip appears.")]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		[DefaultValue(500)]
		[Category("Behavior")]
		public virtual int ToolTipDelay
		{
			get
			{
				return PGInt(m_nHandle, DISPIDs.DISPID_TOOLTIPDELAY);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_TOOLTIPDELAY, value);
			}
		}
		/// <summary>
		/// Specifies the period in ms of time the ToolTip remains visible if the mouse pointer is stationary within a control.
		/// </summary>
		[Description("Specifies the period in ms of time the ToolTip remains visible if the mouse pointer is stationary within a control.")]
		[Category("Behavior")]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		[DefaultValue(5000)]
		public virtual int ToolTipPopDelay
		{
			get
			{
				return PGInt(m_nHandle, DISPIDs.DISPID_TOOLTIPPOPDELAY);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_TOOLTIPPOPDELAY, value);
			}
		}
		/// <summary>
		/// Specifies a value that indicates the width of the tooltip window, in pixels.
		/// </summary>
		[Description("Specifies a value that indicates the width of the tooltip window, in pixels.")]
		[Category("Behavior")]
		[DefaultValue(196)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public virtual int ToolTipWidth
		{
			get
			{
				return PGInt(m_nHandle, DISPIDs.DISPID_TOOLTIPWIDTH);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_TOOLTIPWIDTH, value);
			}
		}
		/// <summary>
		/// Retrieves or sets the tooltip's font.
		/// </summary>
		[Description("Retrieves or sets the tooltip's font.")]
		[Category("Appearance")]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual System.Drawing.Font ToolTipFont
		{
			get
			{
				return System.Drawing.Font.FromHfont((System.IntPtr)PGInt(m_nHandle, DISPIDs.DISPID_TOOLTIPFONT));
			}
			set
			{
				// Same rules as Font: a null font throws, and the HFONT is passed as a 32-bit
				// value.
				System.IntPtr hFont = value.ToHfont();
				PSInt(m_nHandle, DISPIDs.DISPID_TOOLTIPFONT, (int)hFont);
				DeleteObject(hFont);
			}
		}
		/// <summary>
		/// Specifies the effect to show the popup menu when clicking an item, such as scrolling, lighting up, and so on.
		/// </summary>
		[Description("Specifies the effect to show the popup menu when clicking an item, such as scrolling, lighting up, and so on.")]
		[Category("Appearance")]
		[DefaultValue(ShowPopupEffectEnum.exShowPopupLightUp)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public virtual ShowPopupEffectEnum ShowPopupEffect
		{
			get
			{
				return (ShowPopupEffectEnum)PGInt(m_nHandle, DISPIDs.DISPID_SHOWPOPUPEFFECT);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_SHOWPOPUPEFFECT, ((int)value));
			}
		}
		/// <summary>
		/// Allows or prevents showing the item's tooltip.
		/// </summary>
		[Description("Allows or prevents showing the item's tooltip.")]
		[Category("Misc")]
		[DefaultValue(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public virtual bool AllowToolTip
		{
			get
			{
				return !(PGInt(m_nHandle, DISPIDs.DISPID_ALLOWTOOLTIP) == 0);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_ALLOWTOOLTIP, ((value) ? 1 : 0));
			}
		}
		/// <summary>
		/// Allows or prevents toggling the radio state.
		/// </summary>
		[Description("Allows or prevents toggling the radio state.")]
		[DefaultValue(true)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		[Category("Misc")]
		public virtual bool AllowToggleRadio
		{
			get
			{
				return !(PGInt(m_nHandle, DISPIDs.DISPID_ALLOWTOGGLERADIO) == 0);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_ALLOWTOGGLERADIO, ((value) ? 1 : 0));
			}
		}
		/// <summary>
		/// Specifies whether the checked items shows as selected.
		/// </summary>
		[Description("Specifies whether the checked items shows as selected.")]
		[Category("Misc")]
		[DefaultValue(ShowCheckedAsSelectedEnum.exDisplayItemCheckDefault)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public virtual ShowCheckedAsSelectedEnum ShowCheckedAsSelected
		{
			get
			{
				return (ShowCheckedAsSelectedEnum)PGInt(m_nHandle, DISPIDs.DISPID_SHOWCHECKEDASSELECTED);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_SHOWCHECKEDASSELECTED, ((int)value));
			}
		}
		/// <summary>
		/// Gets or sets a value that specifies whether the context menu is closing.
		/// </summary>
		[Description("Gets or sets a value that specifies whether the context menu is closing.")]
		[Category("Behavior")]
		[DefaultValue(CloseOnClickEnum.exCloseOnNonClickable)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public virtual CloseOnClickEnum CloseOnClick
		{
			get
			{
				return (CloseOnClickEnum)PGInt(m_nHandle, DISPIDs.DISPID_CLOSEONCLICK);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_CLOSEONCLICK, ((int)value));
			}
		}
		/// <summary>
		/// Gets or sets the cursor that is displayed when the mouse pointer hovers the control.
		/// </summary>
		[Description("Gets or sets the cursor that is displayed when the mouse pointer hovers the control.")]
		[Category("Misc")]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public virtual object Cursor
		{
			get
			{
				object r = null;
				PGVar(m_nHandle, DISPIDs.DISPID_CURSOR, 0, ref r);
				return r;
			}
			set
			{
				PSVar(m_nHandle, DISPIDs.DISPID_CURSOR, 0, value);
			}
		}
		/// <summary>
		/// Retrieves the Items collection of the context menu control.
		/// </summary>
		[Description("Retrieves the Items collection of the context menu control.")]
		[Browsable(false)]
		public virtual Items Items
		{
			get
			{
				return m_pItems;
			}
		}

		/// <summary>
		/// Returns a specific Item of the Items collection, giving its identifier/caption.
		/// </summary>
		[Description("Returns a specific Item of the Items collection, giving its identifier/caption.")]
		public Item this[object ID]
		{
			get
			{
				return get_item(ID);
			}
		}
		
		/// <summary>
		/// Returns a specific Item object giving its identifier or caption.
		/// </summary>
		[Description("Returns a specific Item object giving its identifier or caption.")]
		public virtual Item get_item(object ID)
		{
			object r = ID;
			// Dispatch id 0 is used here; r goes in holding the identifier or caption and comes
			// back holding the item handle, or zero or null when nothing matches.
			PGVar(m_nHandle, (DISPIDs)0, 0, ref r);
			if (r != null)
			{
				// Handles coming back from the engine are narrowed to 32 bits before being turned
				// into IntPtr, so every handle path in this class assumes a value that fits in an
				// int.
				System.IntPtr n = (System.IntPtr)Convert.ToInt32(r);
				if (n != IntPtr.Zero)
					return new Item(n);
			}
			return null;
		}

		/// <summary>
		/// Retrieves an array of Item objects that meet the criteria.
		/// </summary>
		[Description("Retrieves an array of Item objects that meet the criteria.")]
		public virtual List<Item> get_Get(MenuItemTypeEnum Criteria)
		{
			object r = Criteria;
			// The same ref slot carries the criteria in and the result array out; anything that is
			// not an array yields null rather than an empty list.
			PGVar(m_nHandle, DISPIDs.DISPID_GET, 0, ref r);
			if (r != null)
			{
				Array p = r as Array;
				if (p != null)
				{
					List<Item> arr = new List<Item>();
					// Zero handles in the returned array are skipped, so the list can be shorter
					// than the native array and is empty when every entry is zero.
					foreach (object n in p)
					{
						System.IntPtr np = (System.IntPtr)Convert.ToInt32(n);
						if (np != IntPtr.Zero)
							arr.Add(new Item(np));
					}
					return arr;
				}
			}
			return null;
		}

		/// <summary>
		/// Retrieves an array of Item objects, that displays a check box which is checked.
		/// </summary>
		[Description("Retrieves an array of Item objects, that displays a check box which is checked.")]
		public virtual List<Item> GetChecked
		{
			get
			{
				// Checked checkboxes are asked for with both flags, while GetUnchecked passes only
				// exCheckBoxMenuItem, so the engine tells the two states apart by whether
				// exCheckedMenuItem is present.
				return get_Get((MenuItemTypeEnum)(MenuItemTypeEnum.exCheckBoxMenuItem | MenuItemTypeEnum.exCheckedMenuItem));
			}
		}

		/// <summary>
		/// Retrieves an array of Item objects, that displays a check box which is unchecked.
		/// </summary>
		[Description("Retrieves an array of Item objects, that displays a check box which is unchecked.")]
		public virtual List<Item> GetUnchecked
		{
			get
			{
				return get_Get(MenuItemTypeEnum.exCheckBoxMenuItem);
			}
		}
		/// <summary>
		/// Retrieves an array of Item objects of radio type in the same group, that are checked.
		/// </summary>
		[Description("Retrieves an array of Item objects of radio type in the same group, that are checked.")]
		public virtual List<Item> get_GetRadio(object RadioGroup)
		{
			object r = RadioGroup;
			// Same in/out pattern as get_Get: the group goes in through r and comes back replaced
			// by an array of item handles.
			PGVar(m_nHandle, DISPIDs.DISPID_GETRADIO, 0, ref r);
			if (r != null)
			{
				Array p = r as Array;
				if (p != null)
				{
					List<Item> arr = new List<Item>();
					foreach (object n in p)
					{
						System.IntPtr np = (System.IntPtr)Convert.ToInt32(n);
						if (np != IntPtr.Zero)
							arr.Add(new Item(np));
					}
					return arr;
				}
			}
			return null;
		}
		/// <summary>
		/// Retrieves an array of Item objects of radio type in the same group, that are checked.
		/// </summary>
		[Description("Retrieves an array of Item objects of radio type in the same group, that are checked.")]
		public virtual List<Item> GetRadio
		{
			get
			{
				// Passing 0 asks for radio group 0, the group used when no group is given.
				return get_GetRadio(0);
			}
		}
		/// <summary>
		/// Specifies how the control searches for the objects while user types characters.
		/// </summary>
		[Description("Specifies how the control searches for the objects while user types characters.")]
		[Category("Appearance")]
		[DefaultValue(IncrementalSearchEnum.exStartWith)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public virtual IncrementalSearchEnum IncrementalSearch
		{
			get
			{
				return (IncrementalSearchEnum)PGInt(m_nHandle, DISPIDs.DISPID_ISEARCH);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_ISEARCH, ((int)value));
			}
		}
		/// <summary>
		/// Indicates the type of the arrow to be shown when the item displays the sub-menu.
		/// </summary>
		[Description("Indicates the type of the arrow to be shown when the item displays the sub-menu.")]
		public virtual ShowPopupArrowEnum get_ShowPopupArrow(bool ItemHighlited)
		{
			// The flag is inverted for the native index: a highlighted item uses slot 0 and a
			// normal item uses slot 1.
			return (ShowPopupArrowEnum)PGInt2(m_nHandle, DISPIDs.DISPID_SHOWPOPUPARROW, (ItemHighlited)?0:1);
		}

		/// <summary>
		/// Indicates the type of the arrow to be shown when the item displays the sub-menu.
		/// </summary>
		[Description("Indicates the type of the arrow to be shown when the item displays the sub-menu.")]
		public virtual void set_ShowPopupArrow(bool ItemHighlited, ShowPopupArrowEnum pVal)
		{
			// Must use the same inverted mapping as the getter, or a value set for highlighted
			// items would be read back as the normal one.
			PSInt2(m_nHandle, DISPIDs.DISPID_SHOWPOPUPARROW, (ItemHighlited)?0:1, ((int)pVal));
		}
		/// <summary>
		/// Specifies the width of the column to display the icons/images when the control's MenuAppearance is exMenuFlat.
		/// </summary>
		[Description("Specifies the width of the column to display the icons/images when the control's MenuAppearance is exMenuFlat.")]
		[Category("Appearance")]
		[DefaultValue(16)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public virtual int FlatImageWidth
		{
			get
			{
				return PGInt(m_nHandle, DISPIDs.DISPID_FLATIMAGEWIDTH);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_FLATIMAGEWIDTH, value);
			}
		}
		/// <summary>
		/// Specifies the transparency ( percent ) to show the checked items when selected.
		/// </summary>
		[Description("Specifies the transparency ( percent ) to show the checked items when selected.")]
		[DefaultValue(50)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		[Category("Misc")]
		public virtual int ShowCheckedAsSelectedTransparency
		{
			get
			{
				return PGInt(m_nHandle, DISPIDs.DISPID_SHOWCHECKEDASSELECTEDTRANSPARENCY);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_SHOWCHECKEDASSELECTEDTRANSPARENCY, value);
			}
		}
		/// <summary>
		/// Retrieves or sets the local popup's appearance.
		/// </summary>
		[Description("Retrieves or sets the local popup's appearance.")]
		[Category("Appearance")]
		[DefaultValue(MenuBorderEnum.ShadowBorder)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public virtual MenuBorderEnum LocalAppearance
		{
			get
			{
				return (MenuBorderEnum)PGInt(m_nHandle, DISPIDs.DISPID_LOCALAPPEARANCE);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_LOCALAPPEARANCE, ((int)value));
			}
		}
		/// <summary>
		/// Retrieves or sets the handle of the window that receives notifications/WM_COMMAND messages.
		/// </summary>
		[Description("Retrieves or sets the handle of the window that receives notifications/WM_COMMAND messages.")]
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual uint Notifier
		{
			get
			{
				// The window handle is stored as a 32-bit int and cast to uint, so handles with
				// the high bit set round-trip through the sign change.
				return (uint)PGInt(m_nHandle, DISPIDs.DISPID_NOTIFIER);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_NOTIFIER, (int)value);
			}
		}
		/// <summary>
		/// Loads or saves the Items collection using string representation.
		/// </summary>
		[Description("Loads or saves the Items collection using string representation.")]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		[Category("Behavior")]
		public string ToString
		{
			get
			{
				object r = null;
				PGVar(m_nHandle, DISPIDs.DISPID_TOSTRING, 0, ref r);
				// A missing result gives an empty string, never null.
				if (r != null)
					return Convert.ToString(r);
				return "";
			}
			set
			{
				// Setting replaces the Items layout from text and hides object.ToString with a
				// property of the same name.
				PSVar(m_nHandle, DISPIDs.DISPID_TOSTRING, 0, ((object)value));
			}
		}
		/// <summary>
		/// Attaches a script to the current object, including the events, from a string, file, a safe array of bytes.
		/// </summary>
		[Description("Attaches a script to the current object, including the events, from a string, file, a safe array of bytes.")]
		[Browsable(false)]
		public virtual void AttachTemplate(object Template)
		{
			// The template object is created at field initialisation, so it exists before any call
			// here.
			m_ObjectEventTemplate.AttachTemplate(this, Template);
		}
		#endregion

		#region Property pages
		protected Image m_spBackgroundImage = null;
		#endregion
		#endregion

		#region Events
		/// <summary>
		/// Occurs when the user selects the item.
		/// </summary>
		[Description("Occurs when the user selects the item.")]
		public event SelectItemEventHandler SelectItem;
		protected virtual void onSelectItem(object Itm)
		{
			if (SelectItem != null)
				SelectItem(this, new Item(new IntPtr(Convert.ToInt32(Itm))));
		}
		/// <summary>
		/// Occurs when the user checks the item.
		/// </summary>
		[Description("Occurs when the user checks the item.")]
		public event CheckItemEventHandler CheckItem;
		protected virtual void onCheckItem(object Itm)
		{
			if (CheckItem != null)
				CheckItem(this, new Item(new IntPtr(Convert.ToInt32(Itm))));
		}
		/// <summary>
		/// Occurs when the user unchecks the item.
		/// </summary>
		[Description("Occurs when the user unchecks the item.")]
		public event UncheckItemEventHandler UncheckItem;
		protected virtual void onUncheckItem(object Itm)
		{
			if (UncheckItem != null)
				UncheckItem(this, new Item(new IntPtr(Convert.ToInt32(Itm))));
		}
		/// <summary>
		/// Occurs when an inside ActiveX control fires an event.
		/// </summary>
		[Description("Occurs when an inside ActiveX control fires an event.")]
		public event OleEventEventHandler OleEvent;
		protected virtual void onOleEvent(object Itm, object Ev)
		{
			if (OleEvent != null)
				OleEvent(this, new Item(new IntPtr(Convert.ToInt32(Itm))), new OleEvent(new IntPtr(Convert.ToInt32(Ev))));
		}
		/// <summary>
		/// Occurs when the user alters the content of the item's text box.
		/// </summary>
		[Description("Occurs when the user alters the content of the item's text box.")]
		public event EditChangeItemEventHandler EditChangeItem;
		protected virtual void onEditChangeItem(object Itm)
		{
			if (EditChangeItem != null)
				EditChangeItem(this, new Item(new IntPtr(Convert.ToInt32(Itm))));
		}
		#endregion

		#region VB to .NET stuff
		internal ex.ObjectEventTemplate m_ObjectEventTemplate = new ex.ObjectEventTemplate();
		#endregion
	}
}
