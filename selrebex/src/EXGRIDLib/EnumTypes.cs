/*
 * Declares integer enumerations for editor kinds and options, filtering, grid lines, hit testing,
 * scrolling, sorting, theming and view modes. Every member has an explicit value, so reordering
 * members changes nothing, but renumbering one changes the integer it stands for. Several enums
 * mix plain selector values with single-bit values that can be combined with bitwise OR, and some
 * members are themselves such combinations. Only FilterBarVisibleEnum carries [Flags], and the
 * file holds no state or methods.
 */
using System;
namespace selrebex.EXGRIDLib
{
	public enum DropDownWidthType
	{
		exDropDownAutoEditorWidth = 1,
		exDropDownAutoWidth = -1,
		exDropDownEditorWidth = 0,
	}

	/// <summary>
	/// Editor kinds run contiguously from 0 to 21. CloneType is 0x10000000 (bit 28), far above that
	/// range, so OR-ing it onto a kind keeps the kind recoverable. For example, 268435456 | 7 =
	/// 268435463, and masking with 0x0FFFFFFF gives 7 back.
	/// </summary>
	public enum EditTypeEnum
	{
		ReadOnly = 0,
		EditType = 1,
		DropDownType = 2,
		DropDownListType = 3,
		SpinType = 4,
		MemoType = 5,
		CheckListType = 6,
		DateType = 7,
		MaskType = 8,
		ColorType = 9,
		FontType = 10,
		PictureType = 11,
		ButtonType = 12,
		ProgressBarType = 13,
		PickEditType = 14,
		LinkEditType = 15,
		UserEditorType = 16,
		ColorListType = 17,
		MemoDropDownType = 18,
		CheckValueType = 19,
		SliderType = 20,
		CalculatorType = 21,
		CloneType = 268435456,
	}

	/// <summary>
	/// Members are listed roughly alphabetically rather than by value. The values cover 1 to 56,
	/// 100 to 106 and 200 to 202 with no duplicates, so a new option needs a number not already
	/// taken here.
	/// </summary>
	public enum EditorOptionEnum
	{
		exAutoDropDownList = 37,
		exAutoSearch = 39,
		exCalcButtonHeight = 103,
		exCalcButtons = 104,
		exCalcButtonWidth = 102,
		exCalcCannotDivideByZero = 101,
		exCalcExecuteKeys = 100,
		exCalcPictureDown = 106,
		exCalcPictureUp = 105,
		exCheckValue0 = 15,
		exCheckValue1 = 16,
		exCheckValue2 = 17,
		exColorListShowName = 4,
		exColorShowPalette = 5,
		exColorShowSystem = 6,
		exDateAllowNullDate = 14,
		exDateFirstWeekDay = 32,
		exDateMarkToday = 34,
		exDateMonths = 30,
		exDateShowScroll = 35,
		exDateShowTodayButton = 33,
		exDateTodayCaption = 29,
		exDateWeekDays = 31,
		exDateWeeksHeader = 47,
		exDownArrow = 23,
		exDropDownImage = 28,
		exEditAllowOverType = 200,
		exEditAllowContextMenu = 202,
		exEditDecimalSymbol = 46,
		exEditLimitText = 36,
		exEditLockedBackColor = 50,
		exEditLockedForeColor = 51,
		exEditOverType = 201,
		exEditPassword = 18,
		exEditPasswordChar = 19,
		exEditRight = 10,
		exEditSelLength = 49,
		exEditSelStart = 48,
		exEndKey = 25,
		exExpandOnSearch = 38,
		exHomeKey = 24,
		exKeepSelBackColor = 45,
		exLeftArrow = 20,
		exMemoAutoSize = 3,
		exMemoDropDownAcceptReturn = 9,
		exMemoDropDownHeight = 8,
		exMemoDropDownWidth = 7,
		exMemoHScrollBar = 1,
		exMemoVScrollBar = 2,
		exPageDownKey = 27,
		exPageUpKey = 26,
		exProgressBarAlignment = 12,
		exProgressBarBackColor = 11,
		exProgressBarMarkTicker = 13,
		exRightArrow = 21,
		exShowPictureType = 52,
		exSliderMax = 44,
		exSliderMin = 43,
		exSliderStep = 42,
		exSliderWidth = 41,
		exSliderTickFrequency = 53,
		exPickAllowEmpty = 54,
		exDropDownBackColor = 55,
		exDropDownForeColor = 56,
		exSpinStep = 40,
		exUpArrow = 22,
	}

	public enum EditorVisibleEnum
	{
		exEditorHidden = 0,
		exEditorVisible = 1,
		exEditorVisibleOnFocus = -1,
	}

	public enum ExpandButtonEnum
	{
		exArrow = 1,
		exCircle = 2,
		exCustom = 4,
		exNoButtons = 0,
		exPlus = -1,
		exWPlus = 3,
	}

	/// <summary>
	/// Each nonzero member is a single bit and 0 means none set. With [Flags], ToString on 6 prints
	/// "exFilterBarVisible, exFilterBarCaptionVisible".
	/// </summary>
	[Flags]
	public enum FilterBarVisibleEnum
	{
		exFilterBarHidden = 0,
		exFilterBarPromptVisible = 1,
		exFilterBarVisible = 2,
		exFilterBarCaptionVisible = 4,
		exFilterBarSingleLine = 16,
		exFilterBarToggle = 256,
		exFilterBarShowCloseIfRequired = 512,
		exFilterBarShowCloseOnRight = 1024,
		exFilterBarCompact = 2048,
	}

	public enum FilterIncludeEnum
	{
		exItemsWithoutChilds = 0,
		exItemsWithChilds = 1,
		exRootsWithoutChilds = 2,
		exRootsWithChilds = 3,
		exMatchingItemsOnly = 4,
		/// <summary>
		/// 240 is 0xF0, bits 4 to 7, clear of the values 0 to 4 above. FilterTypeEnum.exFilter has
		/// the same number.
		/// </summary>
		exMatchIncludeParent = 240,
	}

	public enum FilterListEnum
	{
		exAllItems = 0,
		exVisibleItems = 1,
		exNoItems = 2,
		exLeafItems = 3,
		exRootItems = 4,
		/// <summary>
		/// Values 0 to 4 above fit in the low three bits and act as a selector. From here on, each
		/// member is a distinct single bit from 16 to 16384, so exVisibleItems | exSortItemsAsc = 1
		/// + 32 = 33.
		/// </summary>
		exSortItemsDesc = 16,
		exSortItemsAsc = 32,
		exIncludeInnerCells = 64,
		exSingleSel = 128,
		exShowCheckBox = 256,
		exHideCheckSelect = 512,
		exShowFocusItem = 1024,
		exShowPrevSelectOpaque = 2048,
		exEnableToolTip = 4096,
		exShowExclude = 8192,
		exShowBlanks = 16384,
	}

	public enum FilterPromptEnum
	{
		exFilterPromptContainsAll = 1,
		exFilterPromptContainsAny = 2,
		exFilterPromptStartWith = 3,
		exFilterPromptEndWith = 4,
		/// <summary>
		/// Values 1 to 4 are selectors, while 16 and 256 are single bits. The word members are
		/// composites: 4608 = 4096 + 512, 8704 = 8192 + 512, and 12800 = 4096 + 8192 + 512, so
		/// exFilterPromptWords holds every bit of both StartWords and EndWords.
		/// </summary>
		exFilterPromptPattern = 16,
		exFilterPromptCaseSensitive = 256,
		exFilterPromptStartWords = 4608,
		exFilterPromptEndWords = 8704,
		exFilterPromptWords = 12800,
	}

	public enum FilterTypeEnum
	{
		exAll = 0,
		exBlanks = 1,
		exCheck = 6,
		exDate = 4,
		/// <summary>
		/// 240, 256 and 512 lie above the selector values 0 to 10 in this enum, so they do not
		/// collide with them when OR-ed on.
		/// </summary>
		exFilter = 240,
		exFilterDoCaseSensitive = 256,
		exFilterExclude = 512,
		exImage = 10,
		exNonBlanks = 2,
		exNumeric = 5,
		exPattern = 3,
	}

	public enum FormatApplyToEnum
	{
		exFormatToColumns = 0,
		exFormatToItems = -1,
	}

	public enum GridLinesEnum
	{
		exAllLines = -1,
		exHLines = 1,
		exNoLines = 0,
		exRowLines = -2,
		exVLines = 2,
	}

	/// <summary>
	/// Each style has an H bit and a V bit, and the unprefixed member is their sum: Dot4 3 = 1|2,
	/// Dash 12 = 4|8, Solid 48 = 16|32.
	/// </summary>
	public enum GridLinesStyleEnum
	{
		exGridLinesDot = 0,
		exGridLinesHDot4 = 1,
		exGridLinesVDot4 = 2,
		exGridLinesDot4 = 3,
		exGridLinesHDash = 4,
		exGridLinesVDash = 8,
		exGridLinesDash = 12,
		exGridLinesHSolid = 16,
		exGridLinesVSolid = 32,
		exGridLinesSolid = 48,
	}

	public enum HierarchyLineEnum
	{
		exDotLine = -1,
		exNoLine = 0,
		exSolidLine = 1,
		exThinLine = 2,
	}

	/// <summary>
	/// Each cell-part value includes bit 4, exHTCellInside: 20 = 16|4, 36 = 32|4, 68 = 64|4, 132 =
	/// 128|4, and 1044 = 1024|20. Testing (value &amp; 4) != 0 is therefore true for each of them.
	/// exHTBetween and exHTBottomHalf are separate high bits.
	/// </summary>
	public enum HitTestInfoEnum
	{
		exHTBetween = 4096,
		exHTBottomHalf = 2048,
		exHTCell = 0,
		exHTCellCaption = 20,
		exHTCellCaptionIcon = 1044,
		exHTCellCheck = 36,
		exHTCellIcon = 68,
		exHTCellIndent = 2,
		exHTCellInside = 4,
		exHTCellPicture = 132,
		exHTExpandButton = 1,
	}

	public enum InplaceAppearanceEnum
	{
		NoApp = 0,
		FlatApp = 1,
		SunkenApp = 2,
		RaisedApp = 3,
		EtchedApp = 4,
		BumpApp = 5,
		ShadowApp = 6,
		InsetApp = 7,
		SingleApp = 8,
	}

	public enum ItemsAllowSizingEnum
	{
		exNoSizing = 0,
		exResizeAllItems = 1,
		exResizeItem = -1,
	}

	public enum LinesAtRootEnum
	{
		exNoLinesAtRoot = 0,
		exLinesAtRoot = -1,
		exGroupLinesAtRoot = 1,
		exGroupLines = 2,
		exGroupLinesInside = 3,
		exGroupLinesInsideLeaf = 4,
		exGroupLinesOutside = 5,
	}

	public enum NumericEnum
	{
		exAllChars = 0,
		exFloat = 1,
		exInteger = -1,
		exFloatInteger = 2,
		exDisablePlus = 256,
		exDisableMinus = 512,
		/// <summary>
		/// 768 = 256 | 512, the two disable bits above.
		/// </summary>
		exDisableSigns = 768,
	}

	/// <summary>
	/// Each value is a vertical offset (Upper 0, Middle 16, Lower 32) plus a horizontal offset
	/// (Left 0, Center 1, Right 2). For example, LowerRight = 32 + 2 = 34. Tile 48 and Stretch 49
	/// use the next offset, 48.
	/// </summary>
	public enum PictureDisplayEnum
	{
		LowerCenter = 33,
		LowerLeft = 32,
		LowerRight = 34,
		MiddleCenter = 17,
		MiddleLeft = 16,
		MiddleRight = 18,
		Stretch = 49,
		Tile = 48,
		UpperCenter = 1,
		UpperLeft = 0,
		UpperRight = 2,
	}

	public enum ReadOnlyEnum
	{
		exLocked = 1,
		exReadOnly = -1,
		exReadWrite = 0,
	}

	public enum ScrollBarEnum
	{
		exVScroll = 0,
		exHScroll = 1,
	}

	public enum ScrollBarsEnum
	{
		/// <summary>
		/// exBoth 3 = 1|2, and the disable members add bits 4 and 8: 5 = 1|4, 10 = 2|8, 15 = 3|4|8.
		/// Bits 256 to 2048 are independent options.
		/// </summary>
		exBoth = 3,
		exDisableBoth = 15,
		exDisableNoHorizontal = 5,
		exDisableNoVertical = 10,
		exHorizontal = 1,
		exNoScroll = 0,
		exVertical = 2,
		exHScrollOnThumbRelease = 256,
		exVScrollOnThumbRelease = 512,
		exHScrollEmptySpace = 1024,
		exVScrollEmptySpace = 2048,
	}

	public enum ScrollEnum
	{
		exScrollUp = 0,
		exScrollDown = 1,
		exScrollVTo = 2,
		exScrollLeft = 3,
		exScrollRight = 4,
		exScrollHTo = 5,
	}

	public enum ScrollPartEnum
	{
		/// <summary>
		/// Every member except exPartNone and exBackgroundPart is a single bit. exBackgroundPart is
		/// 640 = 512|128, the lower and upper back parts together.
		/// </summary>
		exExtentThumbPart = 65536,
		exBackgroundPart = 640,
		exLeftB1Part = 32768,
		exLeftB2Part = 16384,
		exLeftB3Part = 8192,
		exLeftB4Part = 4096,
		exLeftB5Part = 2048,
		exLeftBPart = 1024,
		exLowerBackPart = 512,
		exPartNone = 0,
		exRightB1Part = 32,
		exRightB2Part = 16,
		exRightB3Part = 8,
		exRightB4Part = 4,
		exRightB5Part = 2,
		exRightB6Part = 1,
		exRightBPart = 64,
		exThumbPart = 256,
		exUpperBackPart = 128,
	}

	public enum SortOnClickEnum
	{
		exDefaultSort = -1,
		exNoSort = 0,
		exUserSort = 1,
	}

	public enum SortOrderEnum
	{
		SortNone = 0,
		SortAscending = 1,
		SortDescending = 2,
	}

	public enum SortTypeEnum
	{
		SortString = 0,
		SortNumeric = 1,
		SortDate = 2,
		SortDateTime = 3,
		SortTime = 4,
		SortUserData = 5,
		SortCellData = 6,
		SortCellDataString = 7,
	}

	public enum UIVisualThemeEnum
	{
		exButtonsVisualTheme = 4,
		exCalendarVisualTheme = 8,
		exCheckBoxVisualTheme = 64,
		/// <summary>
		/// 16777215 is 0xFFFFFF, all 24 low bits set, so it contains every other member's bit (1
		/// through 256).
		/// </summary>
		exDefaultVisualTheme = 16777215,
		exFilterBarVisualTheme = 2,
		exHeaderVisualTheme = 1,
		exNoVisualTheme = 0,
		exSliderVisualTheme = 16,
		exSpinVisualTheme = 32,
		exProgressVisualTheme = 128,
		exCalculatorVisualTheme = 256,
	}

	public enum VAlignmentEnum
	{
		exTop = 0,
		exMiddle = 1,
		exBottom = 2,
	}

	public enum ValidateValueType
	{
		exValidateCell = -1,
		exNoValidate = 0,
		exValidateItem = 1,
	}

	/// <summary>
	/// 2 and 4 are distinct bits, so exComputedField and exTotalField do not overlap.
	/// </summary>
	public enum ValueFormatEnum
	{
		exText = 0,
		exHTML = 1,
		exComputedField = 2,
		exTotalField = 4,
	}

	public enum ViewModeEnum
	{
		exTableView = 0,
		exCardView = 1,
	}

	/// <summary>
	/// Options are numbered contiguously from 0 to 15, so the next free value is 16.
	/// </summary>
	public enum ViewModeOptionEnum
	{
		exBorderWidth = 0,
		exBorderHeight = 1,
		exCardViewWidth = 2,
		exCardViewHeight = 3,
		exCardViewFormat = 4,
		exCardViewTitleFormat = 5,
		exCardViewTitleBackColor = 6,
		exCardViewTitleForeColor = 7,
		exCardViewBackColor = 8,
		exCardViewBorderWidth = 9,
		exCardViewBorderHeight = 10,
		exCardViewLeftToRight = 11,
		exCardViewColumns = 12,
		exCardViewTitleReadOnly = 13,
		exCardViewVResizeLine = 14,
		exCardViewHResizeLine = 15,
	}
}
