/*
 * Binds a WinForms data source to a reflection-driven grid-like control that exposes Columns,
 * Items, BeginUpdate and EndUpdate. Setting DataSource, DataMember, the range columns or Target
 * calls setDataConnection or updateCoreList, which gets a CurrencyManager or PropertyManager from
 * the host's BindingContext and then rebuilds the control's columns and items. The class stays in
 * sync both ways: currency-manager events push position and item changes into the control, and the
 * control's SelectionChanged and Change events push selection and edited cells back into the
 * source. Nesting counters stop these two paths from looping back into each other, and
 * BeginUpdate/EndUpdate queue manager events so they can be replayed once. An optional consumer is
 * told about each stage of a rebuild and can stop rows from being loaded.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
using System.Reflection;
using System.Collections.Generic;

namespace selrebex.DataSetProvider
{
	/// <summary>
	/// Shows DataSource and DataMember to the designer as a complex-binding pair, and keeps the
	/// class out of the toolbox and the property browser.
	/// </summary>
	[Browsable(false), DefaultProperty("DataSource"), ComplexBindingProperties("DataSource", "DataMember"), ToolboxItem(false)]
	internal class EBinderProvider : IDisposable
	{
		/// <summary>
		/// Collects columns while a rebuild adds them; onBindContinue turns it into m_BindColumns
		/// and sets it back to null.
		/// </summary>
		private List<EBinderColumn> m_BindingColumns;

		internal static string none = "(none)";

		/// <summary>
		/// False forces the next updateCoreList to clear the control's columns and recreate them
		/// from the item properties; while true, existing columns are kept and only counted.
		/// </summary>
		protected bool m_bColumnsInitalized;

		protected string m_DataMember = "";

		protected object m_DataSource;

		protected string m_DataStart;

		protected string m_DataEnd;

		protected object m_target;

		protected EventInfo m_targetChange;

		protected Delegate m_TargetChangeDelegate;

		protected EventInfo m_targetSelectionChanged;

		protected Delegate m_TargetSelectionChangedDelegate;

		protected ContainerControl m_BindingContextHost;

		/// <summary>
		/// Maps each item handle returned by the control's add method to the source element it was
		/// built from: a DataRowView, a list element, or the PropertyManager's Current.
		/// </summary>
		protected Hashtable m_rows = new Hashtable();

		protected BindingManagerBase m_BindingManagerBase;

		protected CurrencyManager m_CurrencyManager;

		protected PropertyManager m_PropertyManager;

		protected bool m_bAllowUpdateOnChange;

		/// <summary>
		/// Nesting depth of BeginUpdate calls; manager events are only queued while it is above
		/// zero.
		/// </summary>
		protected int m_nLockUpdate;

		protected bool m_bPositionChanged;

		/// <summary>
		/// Queued list indexes of item changes while updates are locked; null when nothing is
		/// queued.
		/// </summary>
		protected List<int> m_nItemChanged;

		protected IEBinderConsumer m_EBinderConsumer;

		/// <summary>
		/// Sorted snapshot of the bound columns from the last rebuild; its length sets how many
		/// cells updateCoreItem refreshes.
		/// </summary>
		internal EBinderColumn[] m_BindColumns;

		/// <summary>
		/// Non-zero only while a DataSource or DataMember change is being applied; it lets
		/// onBindContinue pick default range columns.
		/// </summary>
		protected int m_nBinding;

		/// <summary>
		/// Re-entrancy guard shared by updateSelection and updatePosition, so selecting an item in
		/// the control does not feed back into the manager position, and the reverse.
		/// </summary>
		protected int m_nSelecting;

		/// <summary>
		/// Re-entrancy guard shared by updateCoreItem and updateCoreData, so writing an edited cell
		/// into a row does not trigger a refresh of that same row.
		/// </summary>
		protected int m_nChanging;

		/// <summary>
		/// No binding happens until Host is set, because setDataConnection returns at once without
		/// a host.
		/// </summary>
		public EBinderProvider()
		{
		}

		public EBinderProvider(ContainerControl containerControl)
		{
			this.m_BindingContextHost = containerControl;
		}

		/// <summary>
		/// Unhooks the currency-manager and target events and drops the host; the target and data
		/// source references are left in place.
		/// </summary>
		public void Dispose()
		{
			this.closeBindingMembers();
			this.closeTargetEvents();
			this.m_BindingContextHost = null;
		}

		[DefaultValue(false), Category("Data"), Description("Updates the DataSet object when the control fires the Change event ")]
		internal bool AllowUpdateOnChange
		{
			get
			{
				return this.m_bAllowUpdateOnChange;
			}
			set
			{
				this.m_bAllowUpdateOnChange = value;
			}
		}

		[AttributeProvider(typeof(IListSource)), Category("Data"), Description("Gets or sets the data source that the control is displaying data for"), TypeConverter("System.Windows.Forms.Design.DataSourceConverter")]
		public object DataSource
		{
			get
			{
				return this.m_DataSource;
			}
			// Assigning the same reference does nothing beyond the null check below; assigning
			// null also clears DataMember, DataStart and DataEnd.
			set
			{
				if (this.m_DataSource != value)
				{
					this.m_DataSource = value;
					if (this.m_DataSource == null)
					{
						this.m_DataMember = "";
						this.m_DataStart = null;
						this.m_DataEnd = null;
					}
					this.dataSourceChanged();
				}
				if (this.m_DataSource == null)
				{
					this.m_DataMember = "";
					this.m_DataStart = null;
					this.m_DataEnd = null;
				}
			}
		}

		[Category("Data"), Description("Indicates a sub-list of the DataSource to show in the control."), DefaultValue(""), Editor("System.Windows.Forms.Design.DataMemberListEditor", typeof(System.Drawing.Design.UITypeEditor))]
		public string DataMember
		{
			get
			{
				return this.m_DataMember;
			}
			// A changed member name goes through dataMemberChanged, so a new binding manager is
			// fetched and the control is rebuilt.
			set
			{
				if (this.m_DataMember != value)
				{
					this.m_DataMember = value;
					this.dataMemberChanged();
				}
			}
		}

		[Bindable(true), Category("Data"), DefaultValue(null), TypeConverter(typeof(DataColumnConverter)), Editor("selrebex.DataSetProvider.DataColumnEditor", typeof(System.Drawing.Design.UITypeEditor))]
		public string DataStart
		{
			get
			{
				return this.m_DataStart;
			}
			// Changing the start column rebuilds the binding with m_nBinding at zero, so
			// onBindContinue keeps this value rather than replacing it with a default.
			set
			{
				if (this.m_DataStart != value)
				{
					this.m_DataStart = value;
					this.dataColumnsChanged();
				}
			}
		}

		[Bindable(true), Category("Data"), DefaultValue(null), TypeConverter(typeof(DataColumnConverter)), Editor("selrebex.DataSetProvider.DataColumnEditor", typeof(System.Drawing.Design.UITypeEditor))]
		public string DataEnd
		{
			get
			{
				return this.m_DataEnd;
			}
			set
			{
				if (this.m_DataEnd != value)
				{
					this.m_DataEnd = value;
					this.dataColumnsChanged();
				}
			}
		}

		[DefaultValue(null), Description("Indicates a target object to bind data to.")]
		internal object Target
		{
			get
			{
				return this.m_target;
			}
			set
			{
				// A non-null value is ignored unless its type has Columns and Items properties and
				// BeginUpdate and EndUpdate methods; null always passes, so the target can be
				// cleared.
				if (EBinderProvider.isSelrebexType(value) && this.m_target != value)
				{
					this.closeTargetEvents();
					this.m_target = value;
					// Editing write-back is switched on exactly when the new target's type
					// declares a Change event, replacing any earlier AllowUpdateOnChange value.
					this.AllowUpdateOnChange = ((this.m_target != null && this.m_target.GetType().GetEvent("Change") != null) ? true : false);
					this.updateCoreList();
				}
			}
		}

		/// <summary>
		/// Hooked by name to the target's SelectionChanged event in updateCoreList; the control's
		/// selection becomes the manager position.
		/// </summary>
		public void net_SelectionChanged(object sender)
		{
			this.updatePosition();
		}

		/// <summary>
		/// Hooked by name to the target's Change event; i is the item handle, c the column index,
		/// and n is replaced with the value the source actually holds.
		/// </summary>
		public void net_Change(object sender, int i, int c, ref object n)
		{
			this.updateCoreData(i, c, ref n);
		}

		protected virtual void dataSourceChanged()
		{
			// Raising m_nBinding around the rebuild lets onBindContinue replace DataStart and
			// DataEnd with defaults for the new columns.
			this.m_nBinding++;
			this.setDataConnection();
			this.m_nBinding--;
		}

		protected virtual void dataMemberChanged()
		{
			this.m_nBinding++;
			this.setDataConnection();
			this.m_nBinding--;
		}

		/// <summary>
		/// Does not raise m_nBinding, so the chosen range columns are not overwritten with
		/// defaults.
		/// </summary>
		protected virtual void dataColumnsChanged()
		{
			this.setDataConnection();
		}

		private void closeBindingMembers()
		{
			if (this.m_CurrencyManager != null)
			{
				this.m_CurrencyManager.ItemChanged -= new ItemChangedEventHandler(this.CurrencyManager_ItemChanged);
				this.m_CurrencyManager.PositionChanged -= new EventHandler(this.CurrencyManager_PositionChanged);
			}
			this.m_CurrencyManager = null;
			this.m_PropertyManager = null;
			this.m_BindingManagerBase = null;
		}

		private void closeTargetEvents()
		{
			if (this.m_targetChange != null)
			{
				this.m_targetChange.RemoveEventHandler(this.m_target, this.m_TargetChangeDelegate);
				this.m_targetChange = null;
				this.m_TargetChangeDelegate = null;
			}
			if (this.m_targetSelectionChanged != null)
			{
				this.m_targetSelectionChanged.RemoveEventHandler(this.m_target, this.m_TargetSelectionChangedDelegate);
				this.m_targetSelectionChanged = null;
				this.m_TargetSelectionChangedDelegate = null;
			}
		}

		/// <summary>
		/// Does nothing without a host, because the binding manager has to come from the host's
		/// BindingContext.
		/// </summary>
		internal virtual void setDataConnection()
		{
			if (this.Host != null)
			{
				// A new source or member may have different properties, so the columns are always
				// recreated on the next rebuild.
				this.m_bColumnsInitalized = false;
				BindingManagerBase bindingManager = null;
				if (this.m_DataSource != null)
				{
					try
					{
						// An exception here, for example from a DataMember the source does not
						// have, leaves bindingManager null; the control is then rebuilt with no
						// columns or items.
						bindingManager = this.Host.BindingContext[this.m_DataSource, this.m_DataMember];
					}
					catch (Exception e)
					{
						e.ToString();
					}
				}
				// The old manager's handlers are removed before the new one is stored, so events
				// from a previous source no longer reach this instance.
				this.closeBindingMembers();
				this.m_BindingManagerBase = bindingManager;
				if (this.m_BindingManagerBase != null)
				{
					if (this.m_BindingManagerBase is CurrencyManager)
					{
						this.m_CurrencyManager = (this.m_BindingManagerBase as CurrencyManager);
						if (this.m_CurrencyManager != null)
						{
							this.m_CurrencyManager.ItemChanged += new ItemChangedEventHandler(this.CurrencyManager_ItemChanged);
							this.m_CurrencyManager.PositionChanged += new EventHandler(this.CurrencyManager_PositionChanged);
						}
					}
					else if (this.m_BindingManagerBase is PropertyManager)
					{
						this.m_PropertyManager = (this.m_BindingManagerBase as PropertyManager);
					}
				}
				this.updateCoreList();
			}
		}

		private bool isBinding()
		{
			bool bRet = true;
			try
			{
				// Reads the manager's non-public IsBinding property by reflection; if the property
				// is missing or the read fails, the method answers true.
				PropertyInfo pInfo = this.m_CurrencyManager.GetType().GetProperty("IsBinding", BindingFlags.Instance | BindingFlags.NonPublic);
				if (pInfo != null)
				{
					bRet = Convert.ToBoolean(pInfo.GetValue(this.m_CurrencyManager, null));
				}
			}
			catch (Exception e)
			{
				e.ToString();
			}
			return bRet;
		}

		private void onPositionChanged()
		{
			this.updateSelection();
		}

		private void CurrencyManager_PositionChanged(object sender, EventArgs e)
		{
			// While updates are locked, only a flag is set, and EndUpdate raises a single position
			// update however many changes occurred.
			if (this.isUpdateLocked())
			{
				this.m_bPositionChanged = true;
				return;
			}
			this.onPositionChanged();
		}

		private void onItemChanged(int nIndex)
		{
			// An index of -1 means the whole list changed, so the control is fully rebuilt rather
			// than one row being refreshed.
			if (nIndex == -1)
			{
				this.updateCoreList();
				return;
			}
			this.updateCoreItem(nIndex);
		}

		private void CurrencyManager_ItemChanged(object sender, ItemChangedEventArgs e)
		{
			int nIndex = e.Index;
			if (this.isUpdateLocked())
			{
				this.addItemChanged(nIndex);
				return;
			}
			this.onItemChanged(nIndex);
		}

		/// <summary>
		/// MemberFilter used to find the control's item-add method: the name has to match, and the
		/// method has to return int and take exactly one parameter.
		/// </summary>
		public static bool findAddItem(MemberInfo candidate, object part)
		{
			if (candidate.Name == part.ToString())
			{
				MethodInfo mInfo = candidate as MethodInfo;
				if (mInfo != null)
				{
					if (mInfo.ReturnParameter != null && mInfo.ReturnParameter.ParameterType == typeof(int))
					{
						ParameterInfo[] pInfos = mInfo.GetParameters();
						if (pInfos != null && pInfos.Length == 1)
						{
							return pInfos[0].ParameterType != null;
						}
					}
				}
			}
			return false;
		}

		/// <summary>
		/// Values that are not IConvertible are turned into their ToString text before they reach
		/// the control; null and IConvertible values such as int, string or DateTime pass through
		/// unchanged. A Guid, for example, becomes its string form.
		/// </summary>
		public static object ObjectToVariant(object result)
		{
			if (result != null && !(result is IConvertible))
			{
				result = result.ToString();
			}
			return result;
		}

		/// <summary>
		/// Returns the number of items added, and 0 when the target is not a created Control.
		/// </summary>
		protected virtual int updateCoreList()
		{
			int count = 0;
			if (this.m_target != null)
			{
				Control c = this.m_target as Control;
				if (c != null)
				{
					if (c.Created)
					{
						try
						{
							// The target's events are unhooked for the rebuild and hooked again at
							// the end, so the control's own selection and change events fired by
							// the rebuild do not reach the source.
							this.closeTargetEvents();
							Type t = this.m_target.GetType();
							if (t != null)
							{
								t.GetMethod("BeginUpdate").Invoke(this.m_target, null);
								this.onBindStart();
								try
								{
									object obj = t.GetProperty("Columns").GetValue(this.m_target, null);
									if (obj != null)
									{
										MethodInfo mClear = obj.GetType().GetMethod("Clear");
										if (mClear != null)
										{
											int ccOld = 0;
											if (!this.m_bColumnsInitalized)
											{
												// First build: the control's columns are dropped and
												// recreated below; on later rebuilds their count is
												// only read into ccOld.
												mClear.Invoke(obj, null);
											}
											else
											{
												PropertyInfo cOld = obj.GetType().GetProperty("Count");
												if (cOld != null)
												{
													ccOld = Convert.ToInt32(cOld.GetValue(obj, null));
												}
											}
											MethodInfo mAdd = obj.GetType().GetMethod("Add");
											if (mAdd != null && this.m_BindingManagerBase != null)
											{
												if (!this.m_bColumnsInitalized)
												{
													foreach (PropertyDescriptor pdBound in this.m_BindingManagerBase.GetItemProperties())
													{
														// Set inside the loop, so it stays false when the
														// manager reports no item properties and the next
														// rebuild clears the columns again.
														this.m_bColumnsInitalized = true;
														object[] oCaption = new object[]
														{
															pdBound.Name
														};
														object col = mAdd.Invoke(obj, oCaption);
														if (col != null)
														{
															ccOld++;
															PropertyInfo editor = col.GetType().GetProperty("Editor");
															if (editor != null)
															{
																bool bReadOnly = pdBound.IsReadOnly;
																if (!bReadOnly)
																{
																	// Reads a non-public Column property from the
																	// descriptor when it has one, and treats a column
																	// whose AutoIncrement is true as read-only, so it
																	// gets no editor type.
																	PropertyInfo pColumn = pdBound.GetType().GetProperty("Column", BindingFlags.Instance | BindingFlags.NonPublic);
																	if (pColumn != null)
																	{
																		object pValue = pColumn.GetValue(pdBound, null);
																		if (pValue != null)
																		{
																			PropertyInfo pAutoIncrement = pValue.GetType().GetProperty("AutoIncrement");
																			if (pAutoIncrement != null)
																			{
																				object v = pAutoIncrement.GetValue(pValue, null);
																				if (v != null)
																				{
																					bReadOnly = Convert.ToBoolean(v);
																				}
																			}
																		}
																	}
																	if (!bReadOnly)
																	{
																		object v2 = editor.GetValue(col, null);
																		if (v2 != null)
																		{
																			// Starts from the default edit type; int gets a spin
																			// editor, bool a check box, DateTime a date editor
																			// and byte[] a picture editor, and any other type
																			// keeps the default.
																			int n = (int)EXGRIDLib.EditTypeEnum.EditType;
																			PropertyInfo editType = v2.GetType().GetProperty("EditType");
																			if (editType != null)
																			{
																				if (pdBound.PropertyType == typeof(int))
																				{
																					n = (int)EXGRIDLib.EditTypeEnum.SpinType;
																				}
																				else if (pdBound.PropertyType == typeof(bool))
																				{
																					n = (int)EXGRIDLib.EditTypeEnum.CheckValueType;
																				}
																				else if (pdBound.PropertyType == typeof(DateTime))
																				{
																					n = (int)EXGRIDLib.EditTypeEnum.DateType;
																				}
																				else if (pdBound.PropertyType == typeof(byte[]))
																				{
																					n = (int)EXGRIDLib.EditTypeEnum.PictureType;
																				}
																				editType.SetValue(v2, n, null);
																			}
																		}
																	}
																}
															}
															this.onBindNewColumn(col, pdBound);
														}
													}
												}
												// Items are loaded only when the control has at
												// least one column.
												if (ccOld > 0)
												{
													object it = t.GetProperty("Items").GetValue(this.m_target, null);
													if (it != null)
													{
														if (this.m_bColumnsInitalized)
														{
															MethodInfo mRemoveAllItems = it.GetType().GetMethod("RemoveAllItems");
															if (mRemoveAllItems == null)
															{
																mRemoveAllItems = it.GetType().GetMethod("RemoveAll");
															}
															if (mRemoveAllItems != null)
															{
																mRemoveAllItems.Invoke(it, null);
															}
														}
														MethodInfo mAddItem = null;
														string name = "AddItem";
														// Looks first for AddItem and then for Add, in at
														// most two passes; a name is accepted only when
														// exactly one public instance method passes
														// findAddItem.
														for (long retry = 0L; mAddItem == null && retry < 2L; retry += 1L)
														{
															MemberInfo[] mInfo = it.GetType().FindMembers(MemberTypes.Method, BindingFlags.Instance | BindingFlags.Public, new MemberFilter(EBinderProvider.findAddItem), name);
															if (mInfo != null && mInfo.Length == 1)
															{
																mAddItem = (mInfo[0] as MethodInfo);
															}
															name = "Add";
														}
														// A consumer that returns false from onBindContinue
														// leaves the control with columns but no items; the
														// range-column defaults are still updated.
														if (mAddItem != null && this.onBindContinue())
														{
															this.m_rows.Clear();
															if (this.m_CurrencyManager != null)
															{
																foreach (object ci in this.m_CurrencyManager.List)
																{
																	DataRowView ciRowView = ci as DataRowView;
																	if (ciRowView != null)
																	{
																		// The row's whole ItemArray goes in as the single
																		// argument of the add method, so a DataRowView
																		// source supplies every row column in table order.
																		object[] oItem = new object[]
																		{
																			ciRowView.Row.ItemArray
																		};
																		object row = mAddItem.Invoke(it, oItem);
																		this.m_rows.Add(row, ci);
																		count++;
																		this.onBindNewItem(row, ci);
																	}
																	else
																	{
																		object ciRowObject = ci;
																		// For items that are not DataRowView, one value per
																		// item property is read in descriptor order and
																		// converted through ObjectToVariant.
																		PropertyDescriptorCollection pds = this.m_CurrencyManager.GetItemProperties();
																		int nCols = pds.Count;
																		object[] oItem = new object[nCols];
																		for (int i = 0; i < nCols; i++)
																		{
																			oItem[i] = EBinderProvider.ObjectToVariant(pds[i].GetValue(ciRowObject));
																		}
																		object row2 = mAddItem.Invoke(it, new object[]
																		{
																			oItem
																		});
																		this.m_rows.Add(row2, ci);
																		count++;
																		this.onBindNewItem(row2, ci);
																	}
																}
															}
															else if (this.m_PropertyManager != null)
															{
																// A PropertyManager binds one object, so the control
																// gets exactly one item, built from Current.
																object value = this.m_PropertyManager.Current;
																PropertyDescriptorCollection pds2 = this.m_PropertyManager.GetItemProperties();
																int nCols2 = pds2.Count;
																object[] oItem = new object[nCols2];
																for (int j = 0; j < nCols2; j++)
																{
																	oItem[j] = EBinderProvider.ObjectToVariant(pds2[j].GetValue(value));
																}
																object obj2 = mAddItem.Invoke(it, new object[]
																{
																	oItem
																});
																this.m_rows.Add(obj2, value);
																count++;
																// Unlike the list paths, the consumer receives the
																// descriptor collection as the item source here, not
																// the bound object.
																this.onBindNewItem(obj2, pds2);
															}
														}
													}
												}
											}
										}
									}
								}
								catch (Exception e)
								{
									e.ToString();
								}
								// Runs before EndUpdate so the current manager position is
								// selected as soon as the rebuilt items are in place.
								this.updateSelection();
								this.onBindEnd();
								t.GetMethod("EndUpdate").Invoke(this.m_target, null);
								try
								{
									this.m_targetSelectionChanged = t.GetEvent("SelectionChanged");
									if (this.m_targetSelectionChanged != null)
									{
										// Delegates are created by method name, so the signatures
										// of net_SelectionChanged and net_Change have to match the
										// target's event handler types; if they do not, the
										// exception is swallowed and that event stays unhooked.
										this.m_TargetSelectionChangedDelegate = Delegate.CreateDelegate(this.m_targetSelectionChanged.EventHandlerType, this, "net_SelectionChanged");
										this.m_targetSelectionChanged.AddEventHandler(this.m_target, this.m_TargetSelectionChangedDelegate);
									}
								}
								catch (Exception e2)
								{
									e2.ToString();
								}
								if (this.m_bAllowUpdateOnChange)
								{
									try
									{
										this.m_targetChange = t.GetEvent("Change");
										if (this.m_targetChange != null)
										{
											this.m_TargetChangeDelegate = Delegate.CreateDelegate(this.m_targetChange.EventHandlerType, this, "net_Change");
											this.m_targetChange.AddEventHandler(this.m_target, this.m_TargetChangeDelegate);
										}
									}
									catch (Exception e3)
									{
										e3.ToString();
									}
								}
							}
						}
						catch (Exception e4)
						{
							e4.ToString();
						}
					}
				}
			}
			return count;
		}

		protected virtual void updateSelection()
		{
			this.m_nSelecting++;
			// Only the outermost call works; if updatePosition is already running, the selection
			// is not pushed back.
			if (this.m_nSelecting == 1)
			{
				int i = -1;
				if (this.m_CurrencyManager != null)
				{
					i = this.m_CurrencyManager.Position;
				}
				// With no CurrencyManager, or a position of -1, the control's selection is left
				// unchanged.
				if (i != -1 && this.m_target != null)
				{
					Control c = this.m_target as Control;
					if (c != null && c.Created)
					{
						try
						{
							Type t = this.m_target.GetType();
							if (t != null)
							{
								object items = t.GetProperty("Items").GetValue(this.m_target, null);
								if (items != null)
								{
									object[] oCaption = null;
									MethodInfo miCaption = items.GetType().GetMethod("get_ItemByIndex");
									if (miCaption != null)
									{
										oCaption = new object[]
										{
											i
										};
										// When the items object has ItemByIndex, the list position
										// is turned into the control's item handle before that
										// item is selected and scrolled into view.
										i = Convert.ToInt32(miCaption.Invoke(items, oCaption));
									}
									PropertyInfo pSelectItem = items.GetType().GetProperty("SelectItem");
									if (pSelectItem != null)
									{
										pSelectItem.SetValue(items, i, null);
									}
									MethodInfo mEnsureVisibleItem = items.GetType().GetMethod("EnsureVisibleItem");
									if (mEnsureVisibleItem != null)
									{
										oCaption = new object[]
										{
											i
										};
										mEnsureVisibleItem.Invoke(items, oCaption);
									}
								}
							}
						}
						catch (Exception e)
						{
							e.ToString();
						}
					}
				}
			}
			this.m_nSelecting--;
		}

		protected virtual void updatePosition()
		{
			this.m_nSelecting++;
			// Setting Position below raises PositionChanged; updateSelection sees m_nSelecting
			// above 1 and returns, so nothing loops back.
			if (this.m_nSelecting == 1 && this.m_target != null)
			{
				Control c = this.m_target as Control;
				if (c != null && c.Created)
				{
					try
					{
						Type t = this.m_target.GetType();
						if (t != null)
						{
							object items = t.GetProperty("Items").GetValue(this.m_target, null);
							if (items != null)
							{
								PropertyInfo pInfo = items.GetType().GetProperty("SelectItem");
								if (pInfo != null)
								{
									object tItem = pInfo.GetValue(items, null);
									if (tItem != null)
									{
										MethodInfo mInfo = items.GetType().GetMethod("get_ItemToIndex");
										if (mInfo != null)
										{
											object[] oCaption = new object[]
											{
												tItem
											};
											// Turns the selected item handle back into a list
											// index with ItemToIndex when the control offers it;
											// otherwise the handle itself is used as the position.
											tItem = Convert.ToInt32(mInfo.Invoke(items, oCaption));
										}
										if (this.m_CurrencyManager != null)
										{
											this.m_CurrencyManager.Position = Convert.ToInt32(tItem);
										}
									}
								}
							}
						}
					}
					catch (Exception e)
					{
						e.ToString();
					}
				}
			}
			this.m_nSelecting--;
		}

		protected virtual void updateCoreItem(int i)
		{
			this.m_nChanging++;
			// Skips the refresh when updateCoreData is writing a cell, because the control already
			// holds the edited value.
			if (this.m_nChanging == 1)
			{
				if (this.m_target != null)
				{
					Control c = this.m_target as Control;
					if (c != null && c.Created)
					{
						try
						{
							Type t = this.m_target.GetType();
							if (t != null)
							{
								object items = t.GetProperty("Items").GetValue(this.m_target, null);
								if (items != null)
								{
									object[] oCaption = null;
									MethodInfo miCaption = items.GetType().GetMethod("get_ItemByIndex");
									if (miCaption != null)
									{
										oCaption = new object[]
										{
											i
										};
										// ItemChanged gives a list index; it is turned into the
										// item handle, which is the key type in m_rows.
										i = Convert.ToInt32(miCaption.Invoke(items, oCaption));
									}
									if (this.m_rows.Contains(i))
									{
										// Tries set_CellValue first, then set_CellCaption, then
										// set_Caption; each is called with handle, column index
										// and value.
										MethodInfo mSetCaption = items.GetType().GetMethod("set_CellValue");
										if (mSetCaption == null)
										{
											mSetCaption = items.GetType().GetMethod("set_CellCaption");
											if (mSetCaption == null)
											{
												mSetCaption = items.GetType().GetMethod("set_Caption");
											}
										}
										if (mSetCaption != null)
										{
											// Only DataRowView rows are refreshed cell by cell,
											// for as many columns as m_BindColumns holds.
											DataRowView ciRowView = this.m_rows[i] as DataRowView;
											if (ciRowView != null)
											{
												int nCols = 0;
												if (this.m_BindColumns != null)
												{
													nCols = this.m_BindColumns.Length;
												}
												for (int j = 0; j < nCols; j++)
												{
													oCaption = new object[]
													{
														i,
														j,
														ciRowView[j]
													};
													mSetCaption.Invoke(items, oCaption);
												}
											}
										}
									}
								}
							}
						}
						catch (Exception e)
						{
							e.ToString();
						}
					}
				}
			}
			this.m_nChanging--;
		}

		protected virtual void updateCoreData(int i, int c, ref object n)
		{
			this.m_nChanging++;
			if (this.m_nChanging == 1)
			{
				object oOld = null;
				object oNew = null;
				try
				{
					// i is the item handle from the control's Change event, so it is looked up
					// directly in m_rows.
					if (this.m_rows.Contains(i))
					{
						object ci = this.m_rows[i];
						if (ci != null)
						{
							DataRowView ciRowView = ci as DataRowView;
							if (ciRowView != null)
							{
								// The DataRowView edit is wrapped in BeginEdit/EndEdit so the
								// change is committed to the row at once.
								oOld = ciRowView[c];
								ciRowView.BeginEdit();
								ciRowView[c] = n;
								ciRowView.EndEdit();
								oNew = ciRowView[c];
							}
							else if (this.m_CurrencyManager != null)
							{
								Type t = ci.GetType();
								if (t != null)
								{
									// For plain objects, c indexes the manager's item properties,
									// in the order the columns were built.
									PropertyDescriptorCollection pInfos = this.m_CurrencyManager.GetItemProperties();
									if (pInfos != null)
									{
										oOld = pInfos[c].GetValue(ci);
										// Writes through the same item-property descriptors used
										// to build the item, so c has to match that column order.
										pInfos[c].SetValue(ci, n);
										oNew = pInfos[c].GetValue(ci);
									}
								}
							}
							else if (this.m_PropertyManager != null)
							{
								PropertyDescriptorCollection pInfos2 = this.m_PropertyManager.GetItemProperties();
								if (pInfos2 != null)
								{
									oOld = pInfos2[c].GetValue(ci);
									pInfos2[c].SetValue(ci, n);
									oNew = pInfos2[c].GetValue(ci);
								}
							}
						}
					}
				}
				catch (Exception e)
				{
					e.ToString();
				}
				// The value read back from the source replaces n. If the write threw, for example
				// on a type conversion, oNew stays null and n gets the old value, so the cell
				// falls back to what the source still holds.
				if (oNew != null)
				{
					n = EBinderProvider.ObjectToVariant(oNew);
				}
				else if (oOld != null)
				{
					n = EBinderProvider.ObjectToVariant(oOld);
				}
			}
			this.m_nChanging--;
		}

		internal ContainerControl Host
		{
			get
			{
				return this.m_BindingContextHost;
			}
			set
			{
				this.m_BindingContextHost = value;
			}
		}

		internal IEBinderConsumer Consumer
		{
			get
			{
				return this.m_EBinderConsumer;
			}
			set
			{
				this.m_EBinderConsumer = value;
			}
		}

		/// <summary>
		/// Checks the four members updateCoreList depends on; any reflection failure counts as a
		/// mismatch.
		/// </summary>
		internal static bool isSelrebexType(object o)
		{
			if (o != null)
			{
				try
				{
					Type t = o.GetType();
					if (t != null)
					{
						PropertyInfo pColumns = t.GetProperty("Columns");
						if (pColumns != null)
						{
							pColumns = t.GetProperty("Items");
							if (pColumns != null)
							{
								MethodInfo mInfo = t.GetMethod("BeginUpdate");
								if (mInfo != null)
								{
									mInfo = t.GetMethod("EndUpdate");
									return mInfo != null;
								}
							}
						}
					}
				}
				catch (Exception e)
				{
					e.ToString();
				}
				return false;
			}
			// Null is accepted so that Target can be cleared.
			return true;
		}

		/// <summary>
		/// Returns the name of the first DateTime column in m_BindColumns, or null if there is
		/// none.
		/// </summary>
		private string getDefaultDataStart()
		{
			if (this.m_BindColumns != null)
			{
				EBinderColumn[] m_BindColumns = this.m_BindColumns;
				for (int i = 0; i < m_BindColumns.Length; i++)
				{
					EBinderColumn c = m_BindColumns[i];
					if (c.Type == typeof(DateTime))
					{
						return c.Name;
					}
				}
			}
			return null;
		}

		/// <summary>
		/// With DateTime columns A, B and C this returns B, the second one; with only A it returns
		/// A, so start and end then share one column; with none it returns null.
		/// </summary>
		private string getDefaultDataEnd()
		{
			string name = null;
			if (this.m_BindColumns != null)
			{
				EBinderColumn[] m_BindColumns = this.m_BindColumns;
				for (int i = 0; i < m_BindColumns.Length; i++)
				{
					EBinderColumn c = m_BindColumns[i];
					if (c.Type == typeof(DateTime))
					{
						if (name == null)
						{
							name = c.Name;
						}
						else
						{
							name = c.Name;
							return c.Name;
						}
					}
				}
			}
			return name;
		}

		/// <summary>
		/// Returns null for a null or empty name; names are compared with string.CompareTo, a
		/// culture-sensitive comparison.
		/// </summary>
		internal EBinderColumn find(string name)
		{
			if (name != null && name.Length > 0 && this.m_BindColumns != null)
			{
				EBinderColumn[] m_BindColumns = this.m_BindColumns;
				for (int i = 0; i < m_BindColumns.Length; i++)
				{
					EBinderColumn c = m_BindColumns[i];
					if (name.CompareTo(c.Name) == 0)
					{
						return c;
					}
				}
			}
			return null;
		}

		protected void onBindStart()
		{
			if (this.m_EBinderConsumer != null)
			{
				this.m_EBinderConsumer.onBindStart();
			}
		}

		/// <summary>
		/// Records every column built from a PropertyDescriptor with a running index, its name and
		/// its property type before telling the consumer.
		/// </summary>
		protected void onBindNewColumn(object Column, object Source)
		{
			if (Source != null)
			{
				PropertyDescriptor pd = Source as PropertyDescriptor;
				if (pd != null)
				{
					if (this.m_BindingColumns == null)
					{
						this.m_BindingColumns = new List<EBinderColumn>();
					}
					this.m_BindingColumns.Add(new EBinderColumn(this.m_BindingColumns.Count, pd.Name, pd.PropertyType));
				}
			}
			if (this.m_EBinderConsumer != null)
			{
				this.m_EBinderConsumer.onBindNewColumn(Column, Source);
			}
		}

		protected bool onBindContinue()
		{
			if (this.m_BindingColumns != null)
			{
				// Freezes the collected columns into a sorted array, using the column type's own
				// comparison, and resets the list so the next rebuild starts empty.
				this.m_BindColumns = this.m_BindingColumns.ToArray();
				Array.Sort<EBinderColumn>(this.m_BindColumns);
				this.m_BindingColumns = null;
			}
			if (this.m_nBinding != 0)
			{
				string dataStart = this.getDefaultDataStart();
				// During a source or member change, a range column is replaced by the default only
				// when its current name is not one of the new columns. With new columns Id, Begin
				// (DateTime) and Finish (DateTime), a DataStart of Id is kept, and a DataStart
				// that names none of them becomes Begin.
				if (this.m_DataStart != dataStart && this.find(this.m_DataStart) == null)
				{
					this.m_DataStart = dataStart;
				}
				string dataEnd = this.getDefaultDataEnd();
				if (this.m_DataEnd != dataEnd && this.find(this.m_DataEnd) == null)
				{
					this.m_DataEnd = dataEnd;
				}
			}
			// With no consumer, item loading always goes ahead.
			return this.m_EBinderConsumer == null || this.m_EBinderConsumer.onBindContinue();
		}

		protected void onBindNewItem(object Item, object Source)
		{
			if (this.m_EBinderConsumer != null)
			{
				this.m_EBinderConsumer.onBindNewItem(Item, Source);
			}
		}

		protected void onBindEnd()
		{
			if (this.m_EBinderConsumer != null)
			{
				this.m_EBinderConsumer.onBindEnd();
			}
		}

		protected bool isUpdateLocked()
		{
			return this.m_nLockUpdate != 0;
		}

		internal void BeginUpdate()
		{
			this.m_nLockUpdate++;
			// Only the outermost BeginUpdate resets the pending state, so nested pairs share one
			// queue.
			if (this.m_nLockUpdate == 1)
			{
				this.m_bPositionChanged = false;
				this.m_nItemChanged = null;
			}
		}

		internal void EndUpdate()
		{
			this.m_nLockUpdate--;
			// When the outermost EndUpdate is reached, queued item changes are replayed in order
			// first, and then one position update if any was recorded.
			if (this.m_nLockUpdate == 0)
			{
				if (this.m_nItemChanged != null)
				{
					foreach (int i in this.m_nItemChanged)
					{
						this.onItemChanged(i);
					}
					this.m_nItemChanged = null;
				}
				if (this.m_bPositionChanged)
				{
					this.onPositionChanged();
					this.m_bPositionChanged = false;
				}
			}
		}

		/// <summary>
		/// Each changed row index is queued once; single-row changes after a queued -1 are
		/// dropped. A -1 (whole list changed) empties the queue and
		/// then takes the empty slot, so EndUpdate rebuilds the list once instead of touching rows
		/// one by one.
		/// </summary>
		protected void addItemChanged(int nIndex)
		{
			if (this.m_nItemChanged == null)
			{
				this.m_nItemChanged = new List<int>();
			}
			if (this.m_nItemChanged != null)
			{
				if (nIndex == -1)
				{
					this.m_nItemChanged.Clear();
				}
				// For example, queuing 3, 5, 3 keeps [3, 5]; a -1 then leaves [-1], and a later 7
				// is dropped.
				if (this.m_nItemChanged.Count == 0 || (!this.m_nItemChanged.Contains(-1) && !this.m_nItemChanged.Contains(nIndex)))
				{
					this.m_nItemChanged.Add(nIndex);
				}
			}
		}

		/// <summary>
		/// Rebuilds the control from the current binding manager without fetching a new one, so the
		/// column layout is kept if it is already initialized.
		/// </summary>
		internal void Refresh()
		{
			this.updateCoreList();
		}
	}
}
