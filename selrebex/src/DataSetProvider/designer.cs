/*
 * Provides design-time editing of a column-name property through a drop-down list.
 * DataColumnEditor fills a DropDownListBox with EBinderProvider.none followed by the EBinderColumn
 * names, which it gets by calling the edited object's non-public "DataColumns" method through
 * reflection. The list box records the picked text in newValue, with item 0 meaning an empty
 * string, and closes the drop-down when clicked. DataColumnConverter shows null or empty values as
 * the none entry. EBinderColumn orders columns by Name.
 */
using System;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Drawing.Design;
using System.Reflection;

namespace selrebex.DataSetProvider
{
    internal class DropDownEditor : UITypeEditor
    {
        public override UITypeEditorEditStyle GetEditStyle(ITypeDescriptorContext context)
        {
            return UITypeEditorEditStyle.DropDown;
        }

        /// <summary>
        /// Item 0 is always the "none" entry, so selecting it yields an empty newValue rather than
        /// its text.
        /// </summary>
        internal class DropDownListBox : ListBox
        {
            protected IWindowsFormsEditorService wfes;
            public string newValue;
            public bool cancel;

            public DropDownListBox(IWindowsFormsEditorService wfes)
            {
                this.wfes = wfes;
            }

            /// <summary>
            /// A click commits the current selection; close runs before the base handler so
            /// newValue and cancel are set when the drop-down returns.
            /// </summary>
            protected override void OnClick(EventArgs e)
            {
                close(false);
                base.OnClick(e);
            }
            protected override void OnSelectedIndexChanged(EventArgs e)
            {
                base.OnSelectedIndexChanged(e);
                updateValue();
            }
            protected void close(bool cancel)
            {
                this.cancel = cancel;
                if (!cancel)
                    this.cancel = !updateValue();
                wfes.CloseDropDown();
            }
            /// <summary>
            /// Returns false and leaves newValue untouched when SelectedIndex is -1 or out of
            /// range.
            /// </summary>
            internal bool updateValue()
            {
                if ((this.SelectedIndex >= 0) && (this.SelectedIndex < this.Items.Count))
                {
                    newValue = this.SelectedIndex == 0 ? "" : this.Items[this.SelectedIndex].ToString();
                    return true;
                }
                return false;
            }
        };
    }

    internal class DataColumnEditor : DropDownEditor
    {
        /// <summary>
        /// Null, or a value whose text is empty, counts as "no column".
        /// </summary>
        public bool isNone(object value)
        {
            if (value == null)
                return true;
            if (value.ToString().Length == 0)
                return true;
            return false;
        }

        public override object EditValue(ITypeDescriptorContext context, IServiceProvider provider, object value)
        {
            IWindowsFormsEditorService wfes = (IWindowsFormsEditorService)provider.GetService(typeof(IWindowsFormsEditorService));
            if (wfes != null && context.Instance != null)
            {
                try
                {
                    DropDownListBox listBox = new DropDownListBox(wfes);								// create a new instance of the ListBox
                    listBox.BorderStyle = BorderStyle.None;												// set the style of the listbox
                    listBox.Items.Add(EBinderProvider.none);
                    if (isNone(value))
                        listBox.SelectedIndex = 0;
                    int nAdded = 0;
                    try
                    {
                        // If the method is missing, method is null and Invoke throws; the catch
                        // below swallows it, leaving only the none entry and nAdded at 0.
                        var method = context.Instance.GetType().GetMethod("DataColumns", BindingFlags.Instance | BindingFlags.NonPublic);
                        var columns = method.Invoke(context.Instance, null) as EBinderColumn[];
                        if (columns != null)
                        {
                            foreach (EBinderColumn column in columns)
                            {
                                listBox.Items.Add(column.Name);
                                nAdded++;
                            }
                            // Preselects the current column name when it appears in the list.
                            if (value != null)
                                listBox.SelectedItem = value;
                        }
                    }
                    catch (Exception)
                    {
                    }
                    // With nothing selected, newValue starts as the current value's text, so
                    // dismissing the drop-down without picking returns it unchanged.
                    if (!listBox.updateValue())
                        listBox.newValue = Convert.ToString(value);
                    wfes.DropDownControl(listBox);														// show the listbox
                    // cancel stays false unless a click found no selection, e.g. Escape or losing
                    // focus still returns newValue.
                    if (!listBox.cancel)
                    {
                        // When no columns were listed, the property is set to null whatever was
                        // picked.
                        if (nAdded != 0)
                            return listBox.newValue == EBinderProvider.none ? "" : listBox.newValue;
                        return null;
                    }
                }
                catch (Exception)
                {
                    return null;
                }
            }
            // Without an editor service or an edited instance, the value is returned unchanged.
            return value;
        }
    }

    internal class DataColumnConverter : TypeConverter
    {
        public override bool CanConvertTo(ITypeDescriptorContext context, Type type)
        {
            return type == typeof(string);
        }

        // Convert property to string
        public override object ConvertTo(ITypeDescriptorContext context, System.Globalization.CultureInfo culture, object value, Type type)
        {
            if (value != null)
            {
                string s = value.ToString();
                if (s.Length != 0)
                    return s;
            }
            // Null or empty text displays as the none entry, matching item 0 of the drop-down.
            return EBinderProvider.none;
        }
    }

    public class EBinderColumn : System.IComparable
    {
        public int Index;
        public Type Type;
        public string Name;

        public EBinderColumn(int _Index, string _Name, Type _Type)
        {
            Index = _Index;
            Name = _Name;
            Type = _Type;
        }

        /// <summary>
        /// Compares by Name with string.CompareTo; a null or non-EBinderColumn argument returns 1,
        /// so this column sorts after it.
        /// </summary>
        public int CompareTo(object obj)
        {
            if (obj != null)
            {
                var dsc2 = obj as EBinderColumn;
                if (dsc2 != null)
                    return Name.CompareTo(dsc2.Name);
            }
            return 1;
        }
    }
}
