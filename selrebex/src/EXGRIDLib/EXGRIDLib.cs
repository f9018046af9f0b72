namespace selrebex.EXGRIDLib
{
	#region alignment enumeration
	/// <summary>
	/// Alignment
	/// </summary>
	public enum AlignmentEnum
	{
		/// <summary>
		/// For columns, the text is displayed to the left side of the cell (LTR Layout).
		/// The text is displayed to the right side of the cell (RTL Layout).
		/// </summary>
LeftAlignment=0,
		/// <summary>
		/// The text/image is centered on the cell/button..
		/// </summary>
		CenterAlignment=1,
		/// <summary>
		/// For columns, the text is displayed to the right side of the cell (LTR Layout).
		/// The text is displayed to the left side of the cell (RTL Layout).
		/// </summary>
        RightAlignment = 2
	}
	#endregion
	#region appearance enumeration
	/// <summary>
	/// AppearanceEnum
	/// </summary>
	public enum AppearanceEnum
	{
		/// <summary>
		/// No border displayed.
		/// </summary>
        None2 = 0,
		/// <summary>
		/// Thin border using a specified color.
		/// </summary>
		Flat=1,
		/// <summary>
		/// The border appears sunken.
		/// </summary>
		Sunken=2,
		/// <summary>
		/// Border with a raised look.
		/// </summary>
		Raised=3,
		/// <summary>
		/// Border with an etched look.
		/// </summary>
		Etched=4,
		/// <summary>
		/// Border with a bump look.
		/// </summary>
		Bump=5
	}
	#endregion
	#region arrowhandle enumeration
	/// <summary>
	/// Arrow handle
	/// </summary>
	public enum ArrowHandleEnum
	{
		/// <summary>
		/// The grid handles the arrow keys in edit mode.
		/// </summary>
		exHandleControl=-1,
		/// <summary>
		/// The editor handles the arrow keys in edit mode
		/// </summary>
		exHandleEditor=0,
		/// <summary>
		/// The grid allows the editor to handle the arrow keys only if the editor has a valid selection.
		///In this case the end-user can use Ctrl+arrow keys to change the selected item(s)
		/// </summary>
		exHandleEditSel=1
	}
	#endregion
	#region autodrag enumeration
	/// <summary>
	/// AutoDrag
	/// </summary>
	public enum AutoDragEnum
	{
		/// <summary>
		/// Flag values. The low byte selects the action (0 to 16). Shifting the action left by 8,
		/// 16 or 24 bits selects a short touch, the right button or a long touch, for example
		/// exAutoDragCopy (8) becomes 8 shifted left by 16 = 524288.
		/// </summary>
		exAutoDragNone=0,
		/// <summary>
		/// Action 1, moving to a new position.
		/// </summary>
		exAutoDragPosition=1,
		exAutoDragPositionKeepIndent=2,
		exAutoDragPositionAny=3,
		/// <summary>
		/// Action 8. The copy variants run 8 to 11.
		/// </summary>
		exAutoDragCopy=8,
		exAutoDragCopyText=9,
		exAutoDragCopyImage=10,
		exAutoDragCopySnapShot=11,
		/// <summary>
		/// Action 16 scrolls. It is the highest action value.
		/// </summary>
		exAutoDragScroll=16,
		/// <summary>
		/// exAutoDragPosition shifted left by 8 bits.
		/// </summary>
		exAutoDragPositionOnShortTouch=256,
		exAutoDragPositionKeepIndentOnShortTouch=512,
		exAutoDragPositionAnyOnShortTouch=768,
		exAutoDragCopyOnShortTouch=2048,
		exAutoDragCopyTextOnShortTouch=2304,
		exAutoDragCopyImageOnShortTouch=2560,
		exAutoDragCopySnapShotOnShortTouch=2816,
		exAutoDragScrollOnShortTouch=4096,
		/// <summary>
		/// exAutoDragPosition shifted left by 16 bits (1 shifted left by 16 = 65536).
		/// </summary>
		exAutoDragPositionOnRight=65536,
		exAutoDragPositionKeepIndentOnRight=131072,
		exAutoDragPositionAnyOnRight=196608,
		exAutoDragCopyOnRight=524288,
		exAutoDragCopyTextOnRight=589824,
		exAutoDragCopyImageOnRight=655360,
		exAutoDragCopySnapShotOnRight=720896,
		exAutoDragScrollOnRight=1048576,
		/// <summary>
		/// exAutoDragPosition shifted left by 24 bits (1 shifted left by 24 = 16777216).
		/// </summary>
		exAutoDragPositionOnLongTouch=16777216,
		exAutoDragPositionKeepIndentOnLongTouch=33554432,
		exAutoDragPositionAnyOnLongTouch=50331648,
		exAutoDragCopyOnLongTouch=134217728,
		exAutoDragCopyTextOnLongTouch=150994944,
		exAutoDragCopyImageOnLongTouch=167772160,
		exAutoDragCopySnapShotOnLongTouch=184549376,
		/// <summary>
		/// 16 shifted left by 24 = 268435456. This is the largest value and still fits in an int.
		/// </summary>
		exAutoDragScrollOnLongTouch=268435456
	}
   #endregion
	#region autosearchtype enumeration
	/// <summary>
	/// Automatic search method.
	/// </summary>
	public enum AutoSearchEnum
	{
		/// <summary>
		/// Locates the item/column begining with the given value.
		/// </summary>
		exStartWith=0,
		/// <summary>
		/// The item/column containing the defined value.
		/// </summary>
		exContains
	}

	#endregion
	#region backmode enumeration
	/// <summary>
	/// Back mode.
	/// </summary>
	public enum BackModeEnum
	{
		/// <summary>
		///"Draws the background on the client area.
		/// </summary>
		exOpaque=0,
		/// <summary>
		/// Does not paint the client area background. The background is drawn by the parent.
		/// </summary>
		exTransparent=1,
		/// <summary>
		/// Uses GridBackColor property to paint the empty grid area. The lines of the grid are painted in the color specified by the GridLineColor property.
		/// </summary>
		exGrid=2
	}
	#endregion
	#region backgroundpart enumeration
	/// <summary>
	/// Composite structure
	/// </summary>
	public enum BackgroundPartEnum
	{
		/// <summary>
		/// Resource to be used if the button is placed under the mouse, and the left mouse is pressed..
		/// </summary>
		exButtonDown=7,
		/// <summary>
		/// Resource to be used if the mouse is not over the button..
		/// </summary>
		exButtonUp=6,
		/// <summary>
		/// Resource to be used if the cell's button is placed under the mouse, and the left mouse is pressed.
		/// </summary>
		exCellButtonDown=3,
		/// <summary>
		/// Resource to be used if the mouse is not over the button.
		/// </summary>
		exCellButtonUp=2,
		/// <summary>
		/// Resource to be used if the cursor hovers a column.
		/// </summary>
		exCursorHoverColumn=32,
		/// <summary>
		/// Specifices the resources used to draw the drop-down/expand button of the cell if placed under the mouse.
		/// </summary>
		exCursorHoverCellButton=157,
		/// <summary>
		/// Resource to be used by the grid to draw the header rectangle in date mode (default -1).
		/// </summary>
		exDateHeader=8,
		/// <summary>
		/// Resource to be used by the grid to draw the scroll range in date mode (default -1).
		/// </summary>
		exDateScrollRange=12,
		/// <summary>
		/// Resource to be used by the grid to draw the thumb rectangle in date mode (default -1).
		/// </summary>
		exDateScrollThumb=11,
		/// <summary>
		/// Resource to be used by the grid to highlight the selected days and months in date mode (default -1).
		/// </summary>
		exDateSelect=14,
		/// <summary>
		/// Resource to be used by the grid to draw the separator lines in the months calendar (default -1).
		/// </summary>
		exDateSeparatorBar=13,
		/// <summary>
		/// Resource to be used by the grid to when the "Today" button placed under the mouse, and the left mouse is pressed (default -1).
		/// </summary>
		exDateTodayDown=10,
		/// <summary>
		/// Resource to be used by the grid to "Today" button in date mode (default -1).
		/// </summary>
		exDateTodayUp=9,
		/// <summary>
		///  Resource to be used by the grid to specify that the drag and drop operation is inserting an item/column or sorting a column to the position after current item.
		/// </summary>
		exDragDropAfter=34,
		/// <summary>
		/// Resource to be used by the grid to specify that the drag and drop operation is inserting an item to the position before current item, or a column to the position before the current column.
		/// </summary>
		exDragDropBefore=33,
		/// <summary>
		/// Foreground color used during drag and drop.
		/// </summary>
		exDragDropForeColor=37,
		/// <summary>
		/// Resource to be used by the grid to specify that the drag and drop operation is inserting the dragging item in the children list of current item.
		/// </summary>
		exDragDropListBetween=39,
		/// <summary>
		/// Resource to be used by the grid to specify that the drag and drop operation is inserting the dragging item in the children list of current item.
		/// </summary>
		exDragDropListBottom=36,
		/// <summary>
		/// Resource to be used by the grid to specify that the drag and drop operation is inserting the dragging item in the children list of current item.
		/// </summary>
		exDragDropListOver=38,
		/// <summary>
		/// Resource to be used by the grid to specify that the drag and drop operation is inserting the dragging item in the children list of current item.
		/// </summary>
		exDragDropListTop=35,
		/// <summary>
		/// Drop-down button pressed.
		/// </summary>
		exDropDownButtonDown=5,
		/// <summary>
		/// Drop-down button not pressed.
		/// </summary>
		exDropDownButtonUp=4,
		/// <summary>
		/// Resource to be used if the mouse is not over the filter bar button.
		/// </summary>
		exFooterFilterBarButton=1,
		/// <summary>
		/// Resource to be used if the mouse is not over the filter bar button.
		/// </summary>
		exHeaderFilterBarButton=0,
		/// <summary>
		/// Defines the selection back color when the grid has the focus and HideSelection is true.
		/// </summary>
		exSelBackColorHide=166,
		/// <summary>
		/// Defines the selection fore color when the grid has the focus and HideSelection is true.
		/// </summary>
		exSelForeColorHide=167,
		/// <summary>
		/// Tree glyph for an open node.
		/// </summary>
		exTreeGlyphOpen=180,
		/// <summary>
		/// Tree glyph for a closed node.
		/// </summary>
		exTreeGlyphClose=181,
		/// <summary>
		/// Marker showing where a column will be placed.
		/// </summary>
		exColumnsPositionSign=182,
		/// <summary>
		/// Specifies the resources for the background of the horizontal scroll bar.
		/// </summary>
		exHSBack=404,
		/// <summary>
		/// Specifies the resources for the background of the horizontal scroll bar when disabled.
		/// </summary>
		exHSBackD=406,
		/// <summary>
		/// Specifies the resources for the background of the horizontal scroll bar when hot.
		/// </summary>
		exHSBackH=407,
		/// <summary>
		/// Specifies the resources for the background of the horizontal scroll bar when pressed.
		/// </summary>
		exHSBackP=405,
		/// <summary>
		/// Specifies the resources for the left arrow of the horizontal scroll bar.
		/// </summary>
		exHSLeft=384,
		/// <summary>
		/// Specifies the resources for the left arrow of the horizontal scroll bar when disabled.
		/// </summary>
		exHSLeftD=386,
		/// <summary>
		/// Specifies the resources for the left arrow of the horizontal scroll bar when hot.
		/// </summary>
		exHSLeftH=387,
		/// <summary>
		/// Specifies the resources for the left arrow of the horizontal scroll bar when pressed.
		/// </summary>
		exHSLeftP=385,
		/// <summary>
		/// Specifies the resources for the lower arrow of the horizontal scroll bar.
		/// </summary>
		exHSLower=396,
		/// <summary>
		/// Specifies the resources for the lower arrow of the horizontal scroll bar when disabled.
		/// </summary>
		exHSLowerD=398,
		/// <summary>
		/// Specifies the resources for the lower arrow of the horizontal scroll bar when hot.
		/// </summary>
		exHSLowerH=399,
		/// <summary>
		/// Specifies the resources for the lower arrow of the horizontal scroll bar when pressed.
		/// </summary>
		exHSLowerP=397,
		/// <summary>
		/// Specifies the resources for the right arrow of the horizontal scroll bar.
		/// </summary>
		exHSRight=392,
		/// <summary>
		/// Specifies the resources for the right arrow of the horizontal scroll bar when disabled.
		/// </summary>
		exHSRightD=394,
		/// <summary>
		/// Specifies the resources for the right arrow of the horizontal scroll bar when hot.
		/// </summary>
		exHSRightH=395,
		/// <summary>
		/// Specifies the resources for the right arrow of the horizontal scroll bar when pressed.
		/// </summary>
		exHSRightP=393,
		/// <summary>
		/// Specifies the resources for the thumb of the horizontal scroll bar.
		/// </summary>
		exHSThumb=388,
		/// <summary>
		/// Specifies the resources for the thumb of the horizontal scroll bar when disabled.
		/// </summary>
		exHSThumbD=390,
		/// <summary>
		/// Specifies the resources for the thumb of the horizontal scroll bar when hot.
		/// </summary>
		exHSThumbH=391,
		/// <summary>
		/// Specifies the resources for the thumb of the horizontal scroll bar when pressed.
		/// </summary>
		exHSThumbP=389,
		/// <summary>
		/// Specifies the resources for the upper arrow of the horizontal scroll bar.
		/// </summary>
		exHSUpper=400,
		/// <summary>
		/// Specifies the resources for the upper arrow of the horizontal scroll bar when disabled.
		/// </summary>
		exHSUpperD=402,
		/// <summary>
		/// Specifies the resources for the upper arrow of the horizontal scroll bar when hot.
		/// </summary>
		exHSUpperH=403,
		/// <summary>
		/// Specifies the resources for the upper arrow of the horizontal scroll bar when pressed.
		/// </summary>
		exHSUpperP=401,
		/// <summary>
		/// Specifies the resources for the down button of the spin button.
		/// </summary>
		exSBtn=324,
		/// <summary>
		/// Specifies the resources for the down button of the spin button when disabled.
		/// </summary>
		exSBtnD=326,
		/// <summary>
		/// Specifies the resources for the down button of the spin button when hot.
		/// </summary>
		exSBtnH=327,
		/// <summary>
		/// Specifies the resources for the down button of the spin button when pressed.
		/// </summary>
		exSBtnP=325,
		/// <summary>
		/// Defines the resource to use for the scrollbar's size grip (bottom-right corner).
		/// </summary>
		exScrollSizeGrip=511,
		/// <summary>
		/// Specifies the background colors to be used by the filter bar when the focus is on ( default -1).
		/// </summary>
		exSelBackColorFilter=20,
		/// <summary>
		/// Resource for selection in place.
		/// </summary>
		exSelectInPlace=17,
		/// <summary>
		/// Resource for the focus rectangle.
		/// </summary>
		exShowFocusRect=19,
		/// <summary>
		/// Specifies the fore colors to be used by the filter bar when the focus is on ( default -1).
		/// </summary>
		exSelForeColorFilter=21,
		/// <summary>
		/// Slider range.
		/// </summary>
		exSliderRange=15,
		/// <summary>
		/// Slider thumb.
		/// </summary>
		exSliderThumb=16,
		/// <summary>
		/// Specifies the resources for the down button of the spin button.
		/// </summary>
		exSpinDownButtonDown=25,
		/// <summary>
		/// Specifies the resources for the down button of the spin button when disabled.
		/// </summary>
		exSpinDownButtonUp=24,
		/// <summary>
		/// Specifies the resources for the up button of the spin button.
		/// </summary>
		exSpinUpButtonDown=23,
		/// <summary>
		/// Specifies the resources for the up button of the spin button when disabled.
		/// </summary>
		exSpinUpButtonUp=22,
		/// <summary>
		/// Specifies the back colors not in focus to be used by the filter bar when the control has the focus and the grid is not in focus.
		/// </summary>
		exBackColorFilter=26,
		/// <summary>
		/// Specifies the fore colors not in focus to be used by the filter bar when the control has the focus and the grid is not in focus.
		/// </summary>
		exForeColorFilter=27,
		/// <summary>
		/// Specifies the sort bar link color in focus, not in focus.
		/// </summary>
		exSortBarLinkColor=28,
		/// <summary>
		/// Tooltip appearance.
		/// </summary>
		exToolTipAppearance=64,
		/// <summary>
		/// Specifies the tooltip's back color, solid or gradient.
		/// </summary>
		exToolTipBackColor=65,
		/// <summary>
		/// Specifies the tooltip's fore color.
		/// </summary>
		exToolTipForeColor=66,
		/// <summary>
		/// The floating columns bar uses the consecutive values 87 to 95.
		/// </summary>
		exColumnsFloatBackColor=87,
		exColumnsFloatScrollBackColor=88,
		exColumnsFloatScrollPressBackColor=89,
		exColumnsFloatScrollUp=90,
		exColumnsFloatScrollDown=91,
		exColumnsFloatAppearance=92,
		exColumnsFloatCaptionBackColor=93,
		exColumnsFloatCaptionForeColor=94,
		exColumnsFloatCloseButton=95,
		/// <summary>
		/// Specifies the resources for the background of the vertical scroll bar.
		/// </summary>
		exVSBack=276,
		/// <summary>
		/// Specifies the resources for the background of the vertical scroll bar when disabled.
		/// </summary>
		exVSBackD=278,
		/// <summary>
		/// Specifies the resources for the background of the vertical scroll bar when hot.
		/// </summary>
		exVSBackH=279,
		/// <summary>
		/// Specifies the resources for the background of the vertical scroll bar when pressed.
		/// </summary>
		exVSBackP=277,
		/// <summary>
		/// Specifies the resources for the down arrow of the vertical scroll bar.
		/// </summary>
		exVSDown=264,
		/// <summary>
		/// Specifies the resources for the down arrow of the vertical scroll bar when disabled.
		/// </summary>
		exVSDownD=266,
		/// <summary>
		/// Specifies the resources for the down arrow of the vertical scroll bar when hot.
		/// </summary>
		exVSDownH=267,
		/// <summary>
		/// Specifies the resources for the down arrow of the vertical scroll bar when pressed.
		/// </summary>
		exVSDownP=265,
		/// <summary>
		/// Specifies the resources for the lower arrow of the vertical scroll bar.
		/// </summary>
		exVSLower=268,
		/// <summary>
		/// Specifies the resources for the lower arrow of the vertical scroll bar when disabled.
		/// </summary>
		exVSLowerD=270,
		/// <summary>
		/// Specifies the resources for the lower arrow of the vertical scroll bar when hot.
		/// </summary>
		exVSLowerH=271,
		/// <summary>
		/// Specifies the resources for the lower arrow of the vertical scroll bar when pressed.
		/// </summary>
		exVSLowerP=269,
		/// <summary>
		/// Specifies the resources for the thumb of the vertical scroll bar.
		/// </summary>
		exVSThumb=260,
		/// <summary>
		/// Specifies the resources for the thumb of the vertical scroll bar when disabled.
		/// </summary>
		exVSThumbD=262,
		/// <summary>
		/// Specifies the resources for the thumb of the vertical scroll bar when hot.
		/// </summary>
		exVSThumbH=263,
		/// <summary>
		/// Specifies the resources for the thumb of the vertical scroll bar when pressed.
		/// </summary>
		exVSThumbP=261,
		/// <summary>
		/// Specifies the resources for the up arrow of the vertical scroll bar.
		/// </summary>
		exVSUp=256,
		/// <summary>
		/// Specifies the resources for the up arrow of the vertical scroll bar when disabled.
		/// </summary>
		exVSUpD=258,
		/// <summary>
		/// Specifies the resources for the up arrow of the vertical scroll bar when hot.
		/// </summary>
		exVSUpH=259,
		/// <summary>
		/// Specifies the resources for the up arrow of the vertical scroll bar when pressed.
		/// </summary>
		exVSUpP=257,
		/// <summary>
		/// Specifies the resources for the upper arrow of the vertical scroll bar.
		/// </summary>
		exVSUpper=272,
		/// <summary>
		/// Specifies the resources for the upper arrow of the vertical scroll bar when disabled.
		/// </summary>
		exVSUpperD=274,
		/// <summary>
		/// Specifies the resources for the upper arrow of the vertical scroll bar when hot.
		/// </summary>
		exVSUpperH=275,
		/// <summary>
		/// Specifies the resources for the upper arrow of the vertical scroll bar when pressed.
		/// </summary>
		exVSUpperP=273,
		/// <summary>
		/// Extended thumb parts. Each bar has four states: 503 to 506 for vertical and 507 to 510
		/// for horizontal.
		/// </summary>
		exVSThumbExt=503,
		exVSThumbExtP=504,
		exVSThumbExtD=505,
		exVSThumbExtH=506,
		exHSThumbExt=507,
		exHSThumbExtP=508,
		exHSThumbExtD=509,
		exHSThumbExtH=510
	}

	#endregion
	#region cellselect enumeration
	/// <summary>
	/// The user can select entire rows in item mode, entire columns, or can select cells on focused area only.
	/// </summary>
	public enum CellSelectEnum
	{
		/// <summary>
		/// Entire columns selection is allowed. The selection in this case appears when moving vertically as an item is selected.
		///The EnsureVisible member ensures that the current item is visible sometimes when selecting the columns, the focused volume is not visible, 
		///so it can not be scrolled vertically.
		/// </summary>
		exColumnSel =		0,
		/// <summary>
		/// The item focus is in item mode, means the end-users selects only the current item and over...
		/// </summary>
		exItemSel =		-1,
		/// <summary>
		/// 	Cell range works but the volume height does not include the current item...
		/// </summary>
		exRectSel =			1
	}

	#endregion
	#region checkstate enumeration

	/// <summary>
	/// Check state enum.
	/// </summary>
	public enum CheckStateEnum 
	{
		/// <summary>
		/// Check states. The value 2 is used only when PartialCheck allows three states.
		/// </summary>
		Unchecked =0,
		/// <summary>
		/// Checked state.
		/// </summary>
		Checked	=1,
		/// <summary>
		/// Third, partial state.
		/// </summary>
		PartialChecked =2
	}
	#endregion
	#region defcolumn enumeration

	/// <summary>
	/// DefColumnEnum
	/// </summary>
	public enum DefColumnEnum
	{
		/// <summary>
		/// Retrieves or sets the default value of the BackColor property receives when a new column is added through Add method.
		/// </summary>
		exCellBackColor =	4,
		/// <summary>
		/// Retrieves or sets the default value of the AutoWidth property receives when a new column is added through Add method.
		/// </summary>
		exCellButtonAutoWidth =	3,
		/// <summary>
		/// Retrieves or sets the default value of the ForeColor property receives when a new column is added through Add method.
		/// </summary>
		exCellForeColor =	5,
		/// <summary>
		/// Retrieves or sets the default value of the CellButton property receives when a new column is added through Add method.
		/// </summary>
		exCellHasButton =	2,
		/// <summary>
		/// Retrieves or sets the default value of the CellHidesCheckBox property receives when a new column is added through Add method.
		/// </summary>
		exCellHasCheckBox =0,
		/// <summary>
		/// Retrieves or sets the default value of the RadioButtonStyle property receives when a new column is added through Add method.
		/// </summary>
		exCellHasRadioButton=1,
		/// <summary>
		/// Retrieves or sets the cell's format level. Specifies the format level of currency and date parameters used by SortOnCustom event.
		/// </summary>
		exCellFormatLevel=32,
		/// <summary>
		/// Retrieves or sets whether the HTML/Picture/ActiveX control displayed on the cell is owner draw or inplace.
		/// </summary>
		exCellOwnerDraw=33,
		/// <summary>
		/// Retrieves or sets a value that indicates whether the cell's text is single line or multiline.
		/// </summary>
		exCellSingleLine=16,
		/// <summary>
		/// Retrieves or sets the default value of the VAlignment property receives when a new column is added through Add method.
		/// </summary>
		exCellVAlignment =	6,
		/// <summary>
		/// Retrieves or sets the default format used to fill the cells if the cell value is an valid date.
		/// </summary>
		exCellValueFormat=17,
		/// <summary>
		/// Returns or sets a value that specifies the cell's parts drawing order.
		/// </summary>
		exCellDrawPartsOrder =34,
		/// <summary>
		/// Retrieves or sets the default value of the BackColor property receives when a new column is added through Add method.
		/// </summary>
		exHeaderBackColor =	7,
		/// <summary>
		/// Retrieves or sets the default value of the ForeColor property receives when a new column is added through Add method.
		/// </summary>
		exHeaderForeColor =	8,
		/// <summary>
		/// Retrieves or sets the default value of the PaddingLeft property receives when a new column is added through Add method.
		/// </summary>
		exCellPaddingLeft=48,
		/// <summary>
		/// Retrieves or sets the default value of the PaddingRight property receives when a new column is added through Add method.
		/// </summary>
		exCellPaddingRight=49,
		/// <summary>
		/// Retrieves or sets the default value of the PaddingTop property receives when a new column is added through Add method.
		/// </summary>
		exCellPaddingTop=50,
		/// <summary>
		/// Retrieves or sets the default value of the PaddingBottom property receives when a new column is added through Add method.
		/// </summary>
		exCellPaddingBottom=51,
		/// <summary>
		/// Retrieves or sets the default value of the HeaderPaddingLeft property receives when a new column is added through Add method.
		/// </summary>
		exHeaderPaddingLeft=52,
		/// <summary>
		/// Retrieves or sets the default value of the HeaderPaddingRight property receives when a new column is added through Add method.
		/// </summary>
		exHeaderPaddingRight=53,
		/// <summary>
		/// Retrieves or sets the default value of the HeaderPaddingTop property receives when a new column is added through Add method.
		/// </summary>
		exHeaderPaddingTop=54,
		/// <summary>
		/// Retrieves or sets the default value of the HeaderPaddingBottom property receives when a new column is added through Add method.
		/// </summary>
		exHeaderPaddingBottom=55,
		/// <summary>
		/// Retrieves or sets the column's resizing method.
		/// </summary>
		exColumnResizeContiguously=64

	}
	#endregion
	#region DescriptionType enumeration

	/// <summary>
	/// DescriptionTypeEnum
	/// </summary>
	public enum DescriptionTypeEnum
	{
		/// <summary>
		/// Identifies a string for preview and simple layout.
		/// </summary>
		exFilterBarAll=0,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarBlanks=1,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarNonBlanks=2,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarFilterForCaption=3,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarFilterTitle=4,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarPatternFilterTitle=5,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarTooltip=6,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarPatternTooltip=7,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarFilterForTooltip=8,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarIsBlank=9,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarIsNonBlank=10,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarAnd=11,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarDate=12,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarDateTo=13,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarDateTooltip=14,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarDateTitle=15,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarDateTodayCaption=16,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarDateMonths=17,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarDateWeekDays=18,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarChecked=19,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarUnchecked=20,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarIsChecked=21,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarIsUnchecked=22,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarOr=23,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarNot=24,
		/// <summary>
		/// Identifies a string for preview and simple layout
		/// </summary>
		exFilterBarExclude=25,
		/// <summary>
		/// Identifies a string to be displayed in the columns bar.
		/// </summary>
		exColumnsFloatBar=26
	}
	#endregion
	#region DividerAlignment enumeration

	/// <summary>
	/// DividerAlignmentEnum
	/// </summary>
	public enum DividerAlignmentEnum
	{
		/// <summary>
		/// Cell's text is aligned to bottom, by adding a divider.
		/// </summary>
		DividerBottom=0,
		/// <summary>
		/// Cell's text is aligned to center, by adding a divider.
		/// </summary>
		DividerCenter=1,
		/// <summary>
		/// Cell's text is aligned to top, by adding a divider.
		/// </summary>
		DividerTop=	2,
		/// <summary>
		/// Cell's text is drawn all over the non-divider area.
		/// </summary>
		DividerBoth=3
	}
	#endregion
	#region DividerLine enumeration

	/// <summary>
	/// DividerLineEnum
	/// </summary>
	public enum DividerLineEnum
	{
		/// <summary>
		/// Values 0 to 6 follow one another, so each number selects one line style.
		/// </summary>
		EmptyLine=0,
		/// <summary>
		/// Single line.
		/// </summary>
		SingleLine=1,
		/// <summary>
		/// Double line.
		/// </summary>
		DoubleLine=2,
		/// <summary>
		/// Dotted line.
		/// </summary>
		DotLine=3,
		/// <summary>
		/// Double dotted line.
		/// </summary>
		DoubleDotLine=4,
		/// <summary>
		/// Thin line.
		/// </summary>
		ThinLine=5,
		/// <summary>
		/// Double thin line.
		/// </summary>
		DoubleThinLine=6
	}
	#endregion
}
