/*
 * Declares the named integer constants that the menu wrappers pass to and read from the native
 * excontextmenu library, so each member's numeric value matters more than its name or its place in
 * the list. Items, for example, unboxes the native result as an int and casts it to
 * SubMenuSortOrderEnum or MenuBorderEnum, and it boxes ItemTypeEnum when adding an item. Some
 * enums are plain sequences, some hold single-bit values, and some pack several fields into one
 * number. Only IncrementalSearchEnum carries the Flags attribute.
 */
using System;


namespace selrebex.EXCONTEXTMENULib
{
    #region AlignmentEnum

    /// <summary>
    /// AlignmentEnum enumeration.
    /// </summary>
    public enum AlignmentEnum 
    { 
	    exLeft  = 0,
	    exCenter  = 1,
	    exRight  = 2,
    }
    #endregion

    #region AllowEditEnum

    /// <summary>
    /// AllowEditEnum enumeration.
    /// </summary>
    public enum AllowEditEnum 
    { 
        exItemDisableEdit= 0,
        exItemEditText= 1,
        exItemEditMask= 2,
        exItemEditSlider= 3,
        exItemEditProgress= 4,
        exItemEditScrollBar= 5,
        exItemEditColor= 6,
        exItemEditFont= 7,
        /// <summary>
        /// Values 256, 512 and 1024 are single bits above the 0 to 7 range of the values before
        /// them, so OR-ing one with a lower value keeps both parts; for example exItemEditSlider |
        /// exItemEditSpin is 515.
        /// </summary>
        exItemEditReadOnly= 256,
        exItemEditSpin= 512,
        exItemEditVertical= 1024,
    }
    #endregion

    #region BackgroundPartEnum

    /// <summary>
    /// BackgroundPartEnum enumeration.
    /// </summary>
    public enum BackgroundPartEnum 
    { 
        exToolTipAppearance= 64,
        exToolTipBackColor= 65,
        exToolTipForeColor= 66,
        /// <summary>
        /// Values 67 to 69 are unused, so the tooltip and check box groups stay numerically apart.
        /// </summary>
        exCheckBoxState0= 70,
        exCheckBoxState1= 71,
        exCheckBoxState2= 72,
        exRadioButtonState0= 73,
        exRadioButtonState1= 74,
        exMenuFlatLineColor= 100,
        exMenuScrollBackColor= 101,
        exMenuSelBorderColor= 102,
        exMenuSeparatorItem= 103,
        exMenuButtonItem= 104,
        exGroupPopupFrameSingle= 105,
        exGroupPopupFrameHStart= 106,
        exGroupPopupFrameHIntermediate= 107,
        exGroupPopupFrameHEnd= 108,
        exGroupPopupFrameSolid= 109,
        exMenuHotBackColor= 110,
        exMenuHotForeColor= 111,
        exMenuSelHotBackColor= 112,
        exMenuSelHotForeColor= 113,
        exMenuSeparatorSelectButton= 114,
        exMenuSeparatorSelectButtonBottom= 115,
        /// <summary>
        /// The vertical frame parts continue after 115 rather than after 109, so frame values are
        /// not one contiguous range.
        /// </summary>
        exGroupPopupFrameVStart= 116,
        exGroupPopupFrameVIntermediate= 117,
        exGroupPopupFrameVEnd = 118,
    }
    #endregion

    #region CloseOnClickEnum

    /// <summary>
    /// CloseOnClickEnum enumeration.
    /// </summary>
    public enum CloseOnClickEnum 
    { 
        exCloseOnClick= 0,
        exCloseOnDblClick= 1,
        exCloseOnClickOutside= 2,
        exCloseOnNonClickable= 3,
    }
    #endregion

    #region CloseOnEnum

    /// <summary>
    /// CloseOnEnum enumeration.
    /// </summary>
    public enum CloseOnEnum 
    { 
        exUser= 0,
        /// <summary>
        /// Values 513 to 521 equal the Win32 mouse message codes, starting at WM_LBUTTONDOWN
        /// (0x201).
        /// </summary>
        exLButtonDown= 513,
        exLButtonUp= 514,
        exLButtonDblClk= 515,
        exRButtonDown= 516,
        exRButtonUp= 517,
        exRButtonDblClk= 518,
        exMButtonDown= 519,
        exMButtonUp= 520,
        exMButtonDblClk= 521,
        exClick= 61441,
        exDblClick= 61442,
    }
    #endregion

    #region EditBorderEnum

    /// <summary>
    /// EditBorderEnum enumeration.
    /// </summary>
    public enum EditBorderEnum 
    { 
        exEditBorderNone= 0,
        /// <summary>
        /// Negative values are allowed because the underlying type is int; declaration order here
        /// does not follow numeric order.
        /// </summary>
        exEditBorderInset= -1,
        exEditBorderSingle= 1,
    }
    #endregion

    #region EditOptionEnum

    /// <summary>
    /// EditOptionEnum enumeration.
    /// </summary>
    public enum EditOptionEnum 
    { 
        exEditMinValue= 1,
        exEditMaxValue= 2,
        exEditTickStyle= 3,
        exEditTickFrequency= 4,
        exEditTickLabel= 5,
        exEditSmallChange= 6,
        exEditLargeChange= 7,
        exEditChangeToolTip= 8,
        exEditMaskFloat= 9,
        exEditSpinStep= 10,
    }
    #endregion

    #region GroupPopupEnum

    /// <summary>
    /// GroupPopupEnum enumeration.
    /// </summary>
    public enum GroupPopupEnum 
    { 
        exNoGroupPopup= 0,
        /// <summary>
        /// From 1 upward each member is its own bit, but the enum has no Flags attribute, so
        /// ToString on a combination such as 1 | 4 = 5 prints "5" rather than member names.
        /// </summary>
        exGroupPopup= 1,
        exNoGroupPopupFrame= 2,
        exGroupPopupCenter= 4,
        exGroupPopupRight= 8,
        exGroupPopupEqualWidth= 16,
        exGroupPopupEqualHeight= 32,
        exGroupPopupFrameSolidBox= 64,
        exGroupPopupFrameThickBox= 128,
        exGroupPopupVertical= 256,
    }
    #endregion

    #region ItemTypeEnum

    /// <summary>
    /// ItemTypeEnum enumeration.
    /// </summary>
    public enum ItemTypeEnum 
    { 
	    /// <summary>
	    /// No explicit values are given, so these are 0 to 3 in declaration order; Items.Add boxes
	    /// this enum, and reordering the members changes what the native side receives.
	    /// </summary>
	    Regular,
	    Separator,
	    SubMenu,
	    SubControl,
    }
    #endregion
    #region IncrementalSearchEnum

    /// <summary>
    /// IncrementalSearchEnum enumeration.
    /// </summary>
    [Flags()]
    public enum IncrementalSearchEnum 
    { 
        exNoIncrementalSearch= 0,
        exStartWith= 1,
        exContains= 2,
        /// <summary>
        /// Values 4 and 8 are unused. Because of the Flags attribute, exStartWith | exFilterFor
        /// (17) prints as "exStartWith, exFilterFor".
        /// </summary>
        exFilterFor= 16,
    }
    #endregion

    #region MenuAppearanceEnum

    /// <summary>
    /// MenuAppearanceEnum enumeration.
    /// </summary>
    public enum MenuAppearanceEnum 
    { 
        /// <summary>
        /// Items reads a null result for PopupAppearance as 0, which is NoBorder in MenuBorderEnum
        /// below.
        /// </summary>
        exMenuNormal= 0,
        exMenuFlat= 1,
        exMenuButton= 2,
    }
    #endregion

    #region MenuBorderEnum

    /// <summary>
    /// MenuBorderEnum enumeration.
    /// </summary>
    public enum MenuBorderEnum 
    { 
        NoBorder = 0,
        FlatBorder= 1,
        SunkenBorder= 2,
        RaisedBorder= 3,
        EtchedBorder= 4,
        BumpBorder= 5,
        ShadowBorder= 6,
        InsetBorder= 7,
        SingleBorder= 8,
    }
    #endregion

    #region MenuItemTypeEnum

    /// <summary>
    /// MenuItemTypeEnum enumeration.
    /// </summary>
    public enum MenuItemTypeEnum 
    { 
        /// <summary>
        /// Values 0x0 to 0x5 are item kinds in the low four bits, which exAllMenuItems (0xF) masks;
        /// from 0x10 up come separate flag bits.
        /// </summary>
        exRegularMenuItem= 0x0,
        exCheckBoxMenuItem= 0x1,
        exRadioButtonMenuItem= 0x2,
        exSubMenuItem= 0x3,
        exSeparatorMenuItem= 0x4,
        exControlMenuItem= 0x5,
        exAllMenuItems= 0xF,
        exImageMenuItem= 0x10,
        exDisplayTFIMenuItem= 0x20,
        exEditMenuItem= 0x40,
        exDisabledMenuItem= 0x80,
        exUncheckedMenuItem= 0x100,
        exCheckedMenuItem= 0x200,
        /// <summary>
        /// This value is 0x100 | 0x200, so it sets both check bits; exCheckBoxMenuItem |
        /// exCheckedMenuItem is 0x201, and 0x201 &amp; 0xF gives back kind 1.
        /// </summary>
        exPartialCheckedMenuItem= 0x300,
    }
    #endregion

    #region PictureDisplayEnum

    /// <summary>
    /// PictureDisplayEnum enumeration.
    /// </summary>
    public enum PictureDisplayEnum 
    { 
        /// <summary>
        /// Each value is row * 16 + column, with rows 0 to 2 for upper, middle and lower and
        /// columns 0 to 2 for left, center and right; MiddleRight is 16 + 2 = 18.
        /// </summary>
        UpperLeft= 0,
        UpperCenter= 1,
        UpperRight= 2,
        MiddleLeft= 16,
        MiddleCenter= 17,
        MiddleRight= 18,
        LowerLeft= 32,
        LowerCenter= 33,
        LowerRight= 34,
        /// <summary>
        /// Tile and Stretch take row 3 (48 and 49) and are not positions.
        /// </summary>
        Tile= 48,
        Stretch = 49,
    }
    #endregion

    #region ShowAsButtonEnum

    /// <summary>
    /// ShowAsButtonEnum enumeration.
    /// </summary>
    public enum ShowAsButtonEnum 
    { 
        exShowAsButtonNone= 0,
        exShowAsButton= 1,
        exShowAsButtonAutoSize= 2,
        /// <summary>
        /// The values nest bitwise: 17 is 0x11 and contains bit 1, and 273 is 0x111 and contains
        /// 17, so 273 &amp; 17 == 17.
        /// </summary>
        exShowAsSelectButton= 17,
        exShowAsSelectButtonBottom= 273,
    }
    #endregion

    #region ShowCheckedAsSelectedEnum

    /// <summary>
    /// ShowCheckedAsSelectedEnum enumeration.
    /// </summary>
    public enum ShowCheckedAsSelectedEnum 
    { 
        exDisplayItemCheckDefault= 0,
        /// <summary>
        /// Only this member is negative, so the values do not follow declaration order.
        /// </summary>
        exDisplayItemCheckHighlight= -1,
        exDisplayItemHighlight= 1,
        exDisplayItemCheckInherit= 2,
    }
    #endregion

    #region ShowPopupArrowEnum

    /// <summary>
    /// ShowPopupArrowEnum enumeration.
    /// </summary>
    public enum ShowPopupArrowEnum 
    { 
        exPopupArrowNone= 0,
        exShowPopupArrowLight= 1,
        exShowPopupArrowDark= 2,
    }
    #endregion

    #region ShowPopupEffectEnum

    /// <summary>
    /// ShowPopupEffectEnum enumeration.
    /// </summary>
    public enum ShowPopupEffectEnum 
    { 
        exShowPopupDirect= 0,
        /// <summary>
        /// The -1 value sits between 0 and 1 in the list but is not in numeric order.
        /// </summary>
        exShowPopupScroll= -1,
        exShowPopupLightUp= 1,
    }
    #endregion

    #region SubMenuSortOrderEnum

    /// <summary>
    /// SubMenuSortOrderEnum enumeration.
    /// </summary>
    public enum SubMenuSortOrderEnum 
    { 
        /// <summary>
        /// Items.SortOrder returns this value (0) when the native read gives null.
        /// </summary>
        exSubMenuUnsorted= 0,
        exSubMenuAscending= 1,
        exSubMenuDescending= 2,
        exSubMenuReverse= 3,
    }
    #endregion

    #region UIVisualThemeEnum

    /// <summary>
    /// UIVisualThemeEnum enumeration.
    /// </summary>
    public enum UIVisualThemeEnum 
    { 
        exNoVisualTheme= 0,
        /// <summary>
        /// The value 0xFFFFFF has all 24 low bits set, so it includes every single-bit theme below,
        /// from 1 through 0x100.
        /// </summary>
        exDefaultVisualTheme= 0xFFFFFF,
        exHeaderVisualTheme= 1,
        exFilterBarVisualTheme= 2,
        exButtonsVisualTheme= 4,
        exCalendarVisualTheme= 8,
        exSliderVisualTheme= 0x10,
        exSpinVisualTheme= 0x20,
        exCheckBoxVisualTheme= 0x40,
        exProgressVisualTheme= 0x80,
        exCalculatorVisualTheme= 0x100,
    }
    #endregion


}
