/*
 * Runs a small line-based script against a .NET object through reflection, assigning and reading
 * its public properties, fields and methods. Setting Template resets errors and variables and
 * calls ApplyTemplate, whose parseTemplate splits each line into the text before a brace, the
 * braced block and the text after it. Plain text goes to applyLine, which splits name from value,
 * turns value text into typed values through value() and the is* helpers, and calls setProperty or
 * getProperty. Each block runs in a child ObjectTemplate linked by m_pPObjectTemplate, so variable
 * lookups, the throw flag and the first error all resolve up that chain to the root.
 */
#define CSHARP_REFERENCE
#define __XSCRIPT_SHARE_OBJECTS_PROPERTIES
#define ASSEMBLIES_GAC

using System;
using System.Text;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Drawing;
using System.ComponentModel;
using System.Reflection;
using System.Runtime.InteropServices;
using NETHostVarEnum = System.Runtime.InteropServices.VarEnum;
namespace ex
{
    #region "ObjectTemplate"
    /// <summary>
    /// Holds the script state for one nesting level: the object being changed, the object produced
    /// by the last line, this level's variables and a link to the enclosing level. The root level
    /// is the one a caller builds; child levels are built by onApplyTemplate through the protected
    /// constructor. ClassInterfaceType.None means COM gets no generated class interface for it.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    internal class ObjectTemplate
    {
        #region "Members"
        /// <summary>
        /// Keyword that declares variables; isDim matches it case-insensitively at the start of a
        /// line's name part and needs a space or tab right after it.
        /// </summary>
        public const string DIM = "dim";
        /// <summary>
        /// Characters accepted right after DIM; isDim looks up the first character after the
        /// keyword in this string.
        /// </summary>
        public const string SPACE = " \t";
        /// <summary>
        /// Pseudo-variable name, compared case-insensitively, that resolves to the root level's
        /// original object when no variable of that name is found anywhere in the chain.
        /// </summary>
        public const string ME = "me";
        /// <summary>
        /// Digit lookup for hex literals: the index IndexOf returns is the digit value, and only
        /// upper-case letters are needed because isNumber upper-cases its input first.
        /// </summary>
        public const string HEX = "0123456789ABCDEF";
        /// <summary>
        /// Decimal digit lookup used the same way by isNumber, where IndexOf gives the digit value.
        /// </summary>
        public const string DEC = "0123456789";
        /// <summary>
        /// Boolean literals that isBoolean matches case-insensitively against the whole value text.
        /// </summary>
        public const string TRUE = "true";
        public const string FALSE = "false";
        /// <summary>
        /// Prefix that isColor matches case-insensitively together with an opening parenthesis, as
        /// in RGB(255, 0, 0).
        /// </summary>
        public const string RGB = "RGB";
        /// <summary>
        /// Prefix that isPicture matches together with an opening parenthesis; the argument must be
        /// a quoted path literal.
        /// </summary>
        public const string LOADPICTURE = "loadpicture";
        /// <summary>
        /// Function name handled by getProperty before any member lookup; its one argument is
        /// evaluated and used as a type name for Activator.CreateInstance.
        /// </summary>
        public const string CREATEOBJECT = "createobject";
        /// <summary>
        /// Function name handled by getProperty, which evaluates each argument and joins their
        /// texts with tabs, using the word null for null values, without looking up any member.
        /// </summary>
        public const string PRINT = "print";

        /// <summary>
        /// Value exposed by Value and the As* properties; setting Template applies the script to
        /// this object.
        /// </summary>
        protected object innerValue;
        /// <summary>
        /// Object handed to the latest ApplyTemplate call; getMainObject returns the root level's
        /// copy when a script uses me.
        /// </summary>
        protected object m_spOriginalObject;
        /// <summary>
        /// Object that property names on the current line are resolved against. Dotted chains and
        /// property paths in value() swap it to each intermediate result and restore the saved
        /// object afterwards.
        /// </summary>
        protected object m_spObject;
        /// <summary>
        /// Object produced by the latest line when the result counts as an object under isObject; a
        /// braced block that follows runs against it. onApplyLine resets it to m_spObject before
        /// each line, and onApplyTemplate resets it after each block.
        /// </summary>
        protected object m_spObjectLine;
        /// <summary>
        /// Enclosing level for a braced block, or null at the root. Variable lookups, error
        /// recording, the throw decision and me all walk this link upward.
        /// </summary>
        private ObjectTemplate m_pPObjectTemplate;
        /// <summary>
        /// Last value read, assigned or evaluated by applyLine; ApplyTemplate clears it at the
        /// start of each run.
        /// </summary>
        private object m_vtApplyTemplateValue;
        /// <summary>
        /// First error recorded on this level by setError; child levels forward theirs here, so
        /// only the root holds one. TemplateError and TemplateException read it.
        /// </summary>
        private System.Exception m_hError;
        /// <summary>
        /// Line text that was being applied when m_hError was recorded; getError puts it in front
        /// of the exception messages.
        /// </summary>
        private string m_hErrorCommand;
        /// <summary>
        /// Throw flag for this level only; isThrowError combines it with every ancestor's flag.
        /// </summary>
        private bool m_bThrowError;
        /// <summary>
        /// Text of the line passed to onApplyLine, used as context when setProperty and getProperty
        /// record an error.
        /// </summary>
        private string m_spApplyLine;
        /// <summary>
        /// Variables declared on this level; dim adds names here and to its Order list, and
        /// setVariable stores names found nowhere in the chain on the level it runs on.
        /// </summary>
        internal variables m_rgVariables = new variables();
        /// <summary>
        /// Variables set up by SetTemplateDef; the Template setter copies them into m_rgVariables
        /// before each run and passes the run's variables to refreshVariables afterwards.
        /// </summary>
        internal variables m_rgTemplateDefVariables = new variables();
        /// <summary>
        /// Script text last given to Template, returned unchanged by its getter.
        /// </summary>
        protected string template = "";
        /// <summary>
        /// Line reader for parseTemplate: Assign loads the text, GetLine yields one line at a time
        /// and GetLineEndOn supplies the line break appended when a block spans several lines.
        /// </summary>
        internal ObjectTemplateBody m_strTemplate = new ObjectTemplateBody();
        #endregion
        #region "Constructors/Destructors"

        public ObjectTemplate()
        {
            assignInnerValue(null);
        }

        public ObjectTemplate(object _innerValue)
        {
            assignInnerValue(_innerValue);
        }
        /// <summary>
        /// Builds a child level for a braced block; the parent link makes variables, errors and the
        /// throw flag resolve through the enclosing template.
        /// </summary>
        protected ObjectTemplate(ObjectTemplate _pPObjectTemplate)
        {
            assignInnerValue(null);
            m_pPObjectTemplate = _pPObjectTemplate;
        }
        /// <summary>
        /// Every write to innerValue goes through this virtual method, from the constructors and
        /// the Value setter, so a subclass can intercept or convert the stored value.
        /// </summary>
        internal virtual void assignInnerValue(object _innerValue)
        {
            innerValue = _innerValue;
        }
        #endregion

        #region "Properties"

        [Description("Specifies the value of the object.")]
        public virtual object Value
        {
            get
            {
                return innerValue;
            }
            set
            {
                assignInnerValue(value);
            }
        }
        /// <summary>
        /// Method form of the Value setter, so it also passes through assignInnerValue.
        /// </summary>
        public virtual void SetValue(object value)
        {
            Value = value;
        }

        /// <summary>
        /// Setting a non-null script runs it at once against innerValue; the getter only returns
        /// the stored text. Errors are collected for TemplateError and TemplateException and are
        /// thrown only when isThrowError allows.
        /// </summary>
        [Description("Executes the X-Script code.")]
        public virtual string Template
        {
            get
            {
                return template;
            }
            set
            {
                template = value;
                if (template != null)
                {
                    // Clears the previous run's error so TemplateError and TemplateException
                    // describe only this run; setError keeps only the first error, so a stale one
                    // would hide every new one.
                    m_hError = null;
                    m_hErrorCommand = null;
                    // Variables from the last run are dropped and replaced with the values set up
                    // through SetTemplateDef, so each run starts from the same defaults.
                    m_rgVariables.clear();
                    m_rgVariables.addVariables(ref m_rgTemplateDefVariables);
                    // When innerValue is null, ApplyTemplate skips parsing, so the script has no
                    // effect and the variable table keeps only the seeded defaults.
                    ApplyTemplate(innerValue, template);
                    // Passes this run's variables to the definition table once the script has
                    // finished.
                    m_rgTemplateDefVariables.refreshVariables(ref m_rgVariables);
                }
            }
        }
        /// <summary>
        /// Works in two modes depending on whether m_rgTemplateDefVariables.Order has pending
        /// names. With none, the value is run as script text in a fresh template against
        /// innerValue, and that template's variables, such as those a dim line declares, are copied
        /// into the definition table. Otherwise the value is stored under the first pending name,
        /// which is then removed from Order; with Order holding x then y, SetTemplateDef(1) assigns
        /// x and leaves y first.
        /// </summary>
        [Description("Defines inside variables for the next Template/ExecuteTemplate call.")]
        public virtual void SetTemplateDef(object value)
        {
            if (m_rgTemplateDefVariables.Order.Count == 0)
            {
                ObjectTemplate _value = new ObjectTemplate();
                // The fresh template only parses the text when innerValue is non-null, because
                // ApplyTemplate skips null objects.
                _value.ApplyTemplate(innerValue, value.ToString());
                m_rgTemplateDefVariables.addVariables(ref _value.m_rgVariables);
            }
            else
            {
                // Names are taken strictly in Order sequence, one per call.
                string szVariable = m_rgTemplateDefVariables.Order[0];
                m_rgTemplateDefVariables.add(szVariable, value);
                m_rgTemplateDefVariables.Order.RemoveAt(0);
            }
        }
        /// <summary>
        /// Converts the stored error to an HRESULT with Marshal.GetHRForException, or returns 0
        /// when the last run recorded none.
        /// </summary>
        [Description("Indicates the error code of the last Template call.")]
        public virtual int TemplateError
        {
            get
            {
                if (m_hError != null)
                {
                    return Marshal.GetHRForException(m_hError);
                }
                return 0;
            }
        }
        /// <summary>
        /// Setting the flag also discards the stored error. On a nested level the flag only has
        /// effect when every ancestor has it too, as isThrowError requires.
        /// </summary>
        [Description("Specifies whether the execution of the template stops once an error occurs.")]
        public virtual bool TemplateThrowError
        {
            get
            {
                return m_bThrowError;
            }
            set
            {
                m_hError = null;
                m_hErrorCommand = null;
                m_bThrowError = value;
            }
        }

        /// <summary>
        /// Formats the stored error with getError; with no error and no line text this is an empty
        /// string.
        /// </summary>
        [Description("Indicates the detailed information about the exception that occurs.")]
        public virtual string TemplateException
        {
            get
            {
                return getError(m_hError, m_hErrorCommand);
            }
        }
        /// <summary>
        /// Returns true only when this level and every ancestor have TemplateThrowError set; the
        /// loop stops at the first false. A child made by onApplyTemplate starts with the flag
        /// false, so on a child level this returns false unless the flag was set on that child.
        /// </summary>
        protected virtual bool isThrowError()
        {
            bool bThrowError = TemplateThrowError;
            for (ObjectTemplate t = this.m_pPObjectTemplate; bThrowError && t != null; t = t.m_pPObjectTemplate)
            {
                bThrowError &= t.TemplateThrowError;
            }
            return bThrowError;
        }
        /// <summary>
        /// Builds the message from the line text followed by " # " and each exception message down
        /// the InnerException chain; for the line a = 1, an error x wrapping y gives "a = 1 # x #
        /// y". A null line counts as empty.
        /// </summary>
        protected virtual string getError(Exception e, string l)
        {
            string strError = l == null ? "" : l;
            while (e != null)
            {
                strError += " # ";
                strError += e.Message;
                e = e.InnerException;
            }
            return strError;
        }
        /// <summary>
        /// Forwards each non-null error to the parent until the root, which keeps only the first
        /// one and its line; later errors are dropped until the Template setter or
        /// TemplateThrowError clears the stored one.
        /// </summary>
        protected virtual void setError(Exception e, string l)
        {
            if (e != null)
            {
                if (m_pPObjectTemplate != null)
                {
                    m_pPObjectTemplate.setError(e, l);
                }
                else
                {
                    if (m_hError == null)
                    {
                        m_hError = e;
                        m_hErrorCommand = l;
                    }
                }
            }
        }
        /// <summary>
        /// Maps a VARIANT type code to the CLR type used for it: VT_EMPTY gives null, VT_ERROR
        /// gives Int32, VT_CY and VT_DECIMAL both give Decimal, and any code not listed gives
        /// Object. It is not an exact inverse of FromType, which maps Decimal back to VT_DECIMAL
        /// and Object to VT_VARIANT.
        /// </summary>
        internal static System.Type FromVtType(NETHostVarEnum vtType)
        {
            switch (vtType)
            {
                case NETHostVarEnum.VT_EMPTY:
                    return null;
                case NETHostVarEnum.VT_NULL:
                    return typeof(System.DBNull);
                case NETHostVarEnum.VT_I2:
                    return typeof(Int16);
                case NETHostVarEnum.VT_I4:
                    return typeof(Int32);
                case NETHostVarEnum.VT_R4:
                    return typeof(Single);
                case NETHostVarEnum.VT_R8:
                    return typeof(Double);
                case NETHostVarEnum.VT_CY:
                    return typeof(Decimal);
                case NETHostVarEnum.VT_DATE:
                    return typeof(System.DateTime);
                case NETHostVarEnum.VT_BSTR:
                    return typeof(String);
                case NETHostVarEnum.VT_DISPATCH:
                    return typeof(Object);
                case NETHostVarEnum.VT_ERROR:
                    return typeof(Int32);
                case NETHostVarEnum.VT_BOOL:
                    return typeof(System.Boolean);
                case NETHostVarEnum.VT_VARIANT:
                    return typeof(Object);
                case NETHostVarEnum.VT_UNKNOWN:
                    return typeof(Object);
                case NETHostVarEnum.VT_DECIMAL:
                    return typeof(Decimal);
                case NETHostVarEnum.VT_I1:
                    return typeof(SByte);
                case NETHostVarEnum.VT_UI1:
                    return typeof(Byte);
                case NETHostVarEnum.VT_UI2:
                    return typeof(UInt16);
                case NETHostVarEnum.VT_UI4:
                    return typeof(UInt32);
                case NETHostVarEnum.VT_I8:
                    return typeof(Int64);
                case NETHostVarEnum.VT_UI8:
                    return typeof(UInt64);
                case NETHostVarEnum.VT_INT:
                    return typeof(System.IntPtr);
                case NETHostVarEnum.VT_UINT:
                    return typeof(System.UIntPtr);
                default:
                    return typeof(Object);
            }
        }
        /// <summary>
        /// Maps a CLR type to a VARIANT type code by checking exact types in order; Char shares
        /// VT_UI2 with UInt16. Types not listed reach the last checks: a reference class such as
        /// Form gives VT_DISPATCH, an interface gives VT_UNKNOWN, and a value type such as Color or
        /// an enum gives VT_VARIANT. signatureType relies on these codes to weight method
        /// parameters.
        /// </summary>
        internal static NETHostVarEnum FromType(System.Type type)
        {
            if (type == null)
            {
                return NETHostVarEnum.VT_EMPTY;
            }
            if (type == typeof(System.DBNull))
            {
                return NETHostVarEnum.VT_NULL;
            }
            if (type == typeof(Int16))
            {
                return NETHostVarEnum.VT_I2;
            }
            if (type == typeof(Int32))
            {
                return NETHostVarEnum.VT_I4;
            }
            if (type == typeof(Single))
            {
                return NETHostVarEnum.VT_R4;
            }
            if (type == typeof(Double))
            {
                return NETHostVarEnum.VT_R8;
            }
            if (type == typeof(Decimal))
            {
                return NETHostVarEnum.VT_DECIMAL;
            }
            if (type == typeof(System.DateTime))
            {
                return NETHostVarEnum.VT_DATE;
            }
            if (type == typeof(System.String))
            {
                return NETHostVarEnum.VT_BSTR;
            }
            if (type == typeof(Object))
            {
                return NETHostVarEnum.VT_VARIANT;
            }
            if (type == typeof(System.Boolean))
            {
                return NETHostVarEnum.VT_BOOL;
            }
            if (type == typeof(SByte))
            {
                return NETHostVarEnum.VT_I1;
            }
            if (type == typeof(Byte))
            {
                return NETHostVarEnum.VT_UI1;
            }
            if (type == typeof(UInt16))
            {
                return NETHostVarEnum.VT_UI2;
            }
            if (type == typeof(Char))
            {
                return NETHostVarEnum.VT_UI2;
            }
            if (type == typeof(UInt32))
            {
                return NETHostVarEnum.VT_UI4;
            }
            if (type == typeof(Int64))
            {
                return NETHostVarEnum.VT_I8;
            }
            if (type == typeof(UInt64))
            {
                return NETHostVarEnum.VT_UI8;
            }
            if (type == typeof(System.IntPtr))
            {
                return NETHostVarEnum.VT_INT;
            }
            if (type == typeof(UIntPtr))
            {
                return NETHostVarEnum.VT_UINT;
            }
            if (type.IsValueType == false)
            {
                if (type.IsClass == true)
                {
                    return NETHostVarEnum.VT_DISPATCH;
                }
                if (type.IsInterface == true)
                {
                    return NETHostVarEnum.VT_UNKNOWN;
                }
            }
            return NETHostVarEnum.VT_VARIANT;
        }
        /// <summary>
        /// Reports VT_EMPTY when there is no value, otherwise the code FromType gives for the
        /// value's runtime type.
        /// </summary>
        [Description("Indicates the type/vartype of the object's value.")]
        public virtual NETHostVarEnum VtType
        {
            get
            {
                return FromType(innerValue != null ? innerValue.GetType() : null);
            }
        }
        /// <summary>
        /// Gives the assembly-qualified name of the value's runtime type, or null when there is no
        /// value.
        /// </summary>
        [Description("Indicates the type of the object's value.")]
        public virtual string Type
        {
            get
            {
                string vtValue = null;
                if (innerValue != null)
                {
                    vtValue = innerValue.GetType().AssemblyQualifiedName;
                }
                return vtValue;
            }
        }

        /// <summary>
        /// Each As* getter returns a default instead of throwing: null, false, 0 or OLE Automation
        /// date zero when the value is null or the conversion fails.
        /// </summary>
        [Description("Returns a string that represents the current object's value.")]
        public virtual string AsString
        {
            get
            {
                try
                {
                    if (innerValue != null)
                    {
                        return innerValue.ToString();
                    }
                }
                catch (System.Exception)
                {
                }
                return null;
            }
        }
        [Description("Returns a boolean value that represents the current object's value.")]
        public virtual bool AsBoolean
        {
            get
            {
                try
                {
                    if (innerValue != null)
                    {
                        return Convert.ToBoolean(innerValue);
                    }
                }
                catch (System.Exception)
                {
                }
                return false;
            }
        }
        [Description("Returns an integer value that represents the current object's value.")]
        public virtual int AsInt
        {
            get
            {
                try
                {
                    if (innerValue != null)
                    {
                        // A Color converts through ColorTranslator.ToWin32, which places red in
                        // the low byte, so pure red gives 255; Convert.ToInt32 cannot convert a
                        // Color itself.
                        if (innerValue is System.Drawing.Color)
                        {
                            return System.Drawing.ColorTranslator.ToWin32((System.Drawing.Color)innerValue);
                        }
                        // IntPtr.ToInt32 throws when the pointer does not fit in 32 bits, which
                        // the catch below turns into 0.
                        if (innerValue is IntPtr)
                        {
                            return ((System.IntPtr)innerValue).ToInt32();
                        }
                        return Convert.ToInt32(innerValue);
                    }
                }
                catch (System.Exception)
                {
                }
                return 0;
            }
        }
        [Description("Returns a numeric value that represents the current object's value.")]
        public virtual double AsDouble
        {
            get
            {
                try
                {
                    if (innerValue != null)
                    {
                        return Convert.ToDouble(innerValue);
                    }
                }
                catch (System.Exception)
                {
                }
                return 0.0;
            }
        }
        [Description("Returns a date value that represents the current object's value.")]
        public virtual DateTime AsDate
        {
            get
            {
                try
                {
                    if (innerValue != null)
                    {
                        return Convert.ToDateTime(innerValue);
                    }
                }
                catch (System.Exception)
                {
                }
                // Fallback is OLE Automation date zero, the same origin DateTime.FromOADate uses
                // in toType.
                return DateTime.FromOADate(0.0);
            }
        }
        #endregion

        #region "IObjectTemplate"

        /// <summary>
        /// Entry point for one run: clears the last value, records pObject as both the original and
        /// the current object, parses the script only when pObject is non-null, and then calls the
        /// onApplyTemplate hook in either case.
        /// </summary>
        public void ApplyTemplate(object pObject, string szTemplate)
        {
            this.m_vtApplyTemplateValue = null;
            this.m_spOriginalObject = pObject;
            this.m_spObject = pObject;
            if (this.m_spObject != null)
            {
                applyTemplate(pObject, szTemplate);
            }
            onApplyTemplate();
        }
        /// <summary>
        /// Hook run after every ApplyTemplate call, whether or not anything was parsed; empty here.
        /// </summary>
        protected virtual void onApplyTemplate()
        { }
        /// <summary>
        /// Sets both the current object and the block target to pObject before parsing, so a block
        /// at the very start of the script runs against pObject itself.
        /// </summary>
        protected void applyTemplate(object pObject, string szTemplate)
        {
            this.m_spObject = pObject;
            if (this.m_spObject != null)
            {
                this.m_spObjectLine = this.m_spObject;
                parseTemplate(szTemplate, new ONPARSEFOUNDLINE(onApplyLine), new ONPARSEFOUNDTEMPLATE(onApplyTemplate));
            }
        }
        /// <summary>
        /// Callback for plain text around braces; Results collects non-null return values when a
        /// list is supplied.
        /// </summary>
        protected delegate object ONPARSEFOUNDLINE(string szLine, ObjectTemplate pTemplate, ref List<object> Results);
        /// <summary>
        /// Callback for the text inside a braced block, without its outer braces.
        /// </summary>
        protected delegate object ONPARSEFOUNDTEMPLATE(string szTemplate, ObjectTemplate pTemplate, ref List<object> Results);
        /// <summary>
        /// Overload that parses without a result list, so addParseResult drops whatever the
        /// callbacks return.
        /// </summary>
        protected virtual void parseTemplate(string szTemplate, ONPARSEFOUNDLINE Line, ONPARSEFOUNDTEMPLATE InsideTemplate)
        {
            List<object> rgResults = null;
            parseTemplate(szTemplate, Line, InsideTemplate, ref rgResults);
        }
        /// <summary>
        /// Splits each line into three parts held in szCommand: text before the first brace, text
        /// inside it and text after the matching close. Text before a brace is dispatched the
        /// moment the brace is seen, so its result becomes the block's target. A block may span
        /// lines and is collected whole before it runs. Comments and quotes are tracked per line,
        /// and braces inside them are ignored.
        /// </summary>
        protected virtual void parseTemplate(string szTemplate, ONPARSEFOUNDLINE Line, ONPARSEFOUNDTEMPLATE InsideTemplate, ref List<object> Results)
        {
            m_strTemplate.Assign(szTemplate);
            string szLine = "";
            while (m_strTemplate.GetLine(ref szLine))
            {
                // Empty lines are skipped; bContinue is raised again when a second block follows a
                // closed one on the same line.
                bool bContinue = szLine.Length != 0;
                while (bContinue)
                {
                    bContinue = false;
                    StringBuilder[] szCommand = { new StringBuilder(), new StringBuilder(), new StringBuilder() };
                    // k is the index into szCommand: 0 before the block, 1 inside it, 2 after its
                    // closing brace. nOpen counts brace depth and bError means a block is still
                    // open and more lines are needed.
                    long k = 0;
                    long nOpen = 0;
                    bool bError = false;
                    do
                    {
                        // nArg is set once a comment has started and nArt holds the quote
                        // character of an open string; both reset for every line, so neither
                        // carries over between the lines of a block.
                        int nArg = 0;
                        int nArt = 0;
                        int nChar = 0;
                        int nLength = szLine.Length;
                        while (nChar < nLength)
                        {
                            char ch = szLine[nChar];
                            switch (ch)
                            {
                                // A single quote outside strings starts a comment: the character
                                // is dropped and nChar jumps to the last index so the increment
                                // below ends the line, discarding the rest of it.
                                case '\'':
                                    if (nArg != 0 || nArt != 0)
                                    {
                                        break;
                                    }
                                    nArg = ch;
                                    ch = (char)0;
                                    nChar += nLength - nChar - 1;
                                    break;

                                // Double quotes and backticks open strings that close only on the
                                // same character, so a backtick inside a double-quoted string is
                                // plain text; the quote marks themselves stay in the output.
                                case '"':
                                case '`':
                                    if (nArg != 0)
                                    {
                                        break;
                                    }
                                    if (nArt == ch)
                                    {
                                        nArt = 0;
                                        break;
                                    }
                                    if (nArt != 0)
                                    {
                                        break;
                                    }
                                    nArt = ch;
                                    break;

                                case '{':
                                    if (nArg != 0 || nArt != 0)
                                    {
                                        break;
                                    }
                                    // A second block on a line already past a closed block: the
                                    // remainder from this brace replaces szLine and the scan
                                    // stops, so the parts gathered so far are dispatched and the
                                    // outer loop reparses the remainder. For a{b}{c} this runs a,
                                    // then b, then c as a new block with nothing before it.
                                    if (k == 2)
                                    {
                                        ch = (char)0;
                                        bError = false;
                                        szLine = szLine.Substring(nChar);
                                        nChar += nLength - nChar - 1;
                                        bContinue = true;
                                        break;
                                    }

                                    // Nested opening braces inside a block only raise the depth
                                    // and are kept in the block text, so the child template parses
                                    // them itself.
                                    nOpen++;
                                    if (k != 0)
                                    {
                                        break;
                                    }
                                    // The text before the first brace runs now, before the block
                                    // is collected, so m_spObjectLine points at its result when
                                    // the block is dispatched.
                                    onParseLine(Line, ref szCommand[0], this, Results);
                                    ch = (char)0;
                                    k = 1;
                                    // The block is open, so reaching the end of this line pulls in
                                    // the following lines.
                                    bError = true;
                                    break;

                                case '}':
                                    if (nArg != 0 || nArt != 0)
                                    {
                                        break;
                                    }
                                    // Only the brace that brings the depth back to zero closes the
                                    // block; inner closing braces stay in the block text. A stray
                                    // closing brace outside any block resets the depth to zero and
                                    // is kept as plain text.
                                    if (--nOpen <= 0)
                                    {
                                        nOpen = 0;
                                        if (k == 1)
                                        {
                                            // The block runs as soon as it closes, before any text
                                            // after it on the same line.
                                            onParseTemplate(InsideTemplate, ref szCommand[1], this, ref Results);
                                            ch = (char)0;
                                            k = 2;
                                            bError = false;
                                        }
                                    }
                                    break;
                            }
                            if (ch != (char)0)
                            {
                                szCommand[k].Append((char)ch);
                            }
                            nChar++;
                            // At the end of a line inside an open block, the line break and any
                            // empty lines are copied into the block and scanning resumes on the
                            // next non-empty line. If the input ends first, bError turns false and
                            // whatever was gathered is dispatched as if the block were closed.
                            if (bError && nChar == nLength)
                            {
                                szCommand[k].Append(m_strTemplate.GetLineEndOn());
                                if (bError = m_strTemplate.GetLine(ref szLine))
                                {
                                    while (bError && szLine.Length == 0)
                                    {
                                        szCommand[k].Append(m_strTemplate.GetLineEndOn());
                                        bError = m_strTemplate.GetLine(ref szLine);
                                    }
                                    if (bError)
                                    {
                                        nChar = 0;
                                        nLength = szLine.Length;
                                        nArg = 0;
                                        nArt = 0;
                                    }
                                }
                            }
                        }
                    } while (bError);
                    // Dispatches what was not already sent: a whole line without braces, an
                    // unclosed block and the text after a closing brace. Parts already sent were
                    // emptied by onParseLine or onParseTemplate, so they are skipped here.
                    onParseLine(Line, ref szCommand[0], this, Results);
                    onParseTemplate(InsideTemplate, ref szCommand[1], this, ref Results);
                    onParseLine(Line, ref szCommand[2], this, Results);
                }
            }
        }
        /// <summary>
        /// Sends non-empty text to the callback and empties the builder, which makes a second
        /// dispatch of the same part do nothing.
        /// </summary>
        protected virtual void onParseLine(ONPARSEFOUNDLINE Line, ref StringBuilder strLine, ObjectTemplate pTemplate, List<object> pResults)
        {
            if (strLine != null && strLine.Length != 0)
            {
                addParseResult(Line(strLine.ToString(), pTemplate, ref pResults), ref pResults);
                strLine.Length = 0;
            }
        }
        /// <summary>
        /// Same pattern as onParseLine for block text; emptying the builder keeps the block from
        /// running twice.
        /// </summary>
        protected virtual void onParseTemplate(ONPARSEFOUNDTEMPLATE InsideTemplate, ref StringBuilder strTemplate, ObjectTemplate pTemplate, ref List<object> pResults)
        {
            if (strTemplate != null && strTemplate.Length != 0)
            {
                addParseResult(InsideTemplate(strTemplate.ToString(), pTemplate, ref pResults), ref pResults);
                strTemplate.Length = 0;
            }
        }
        /// <summary>
        /// Records the line for error messages, then resets the block target to the current object,
        /// so a line whose result is not an object leaves any following block aimed at the current
        /// object. The return value is always null.
        /// </summary>
        protected virtual object onApplyLine(string szLine, ObjectTemplate pTemplate, ref List<object> pResults)
        {
            this.m_spApplyLine = szLine;
            if (szLine != null && szLine.Length != 0)
            {
                this.m_spObjectLine = this.m_spObject;
                applyLine(szLine);
            }
            return null;
        }
        /// <summary>
        /// Ignores null results and calls made without a result list.
        /// </summary>
        protected virtual void addParseResult(object lResult, ref List<object> Results)
        {
            if (lResult != null && Results != null)
            {
                Results.Add(lResult);
            }
        }
        #endregion

        #region "XScript 0.54.0644"
        /// <summary>
        /// Handles one statement. A dim declares names. Otherwise a name part that is not a
        /// variable and holds a dot outside quotes and parentheses is split, each segment applied
        /// against the previous segment's result. With a value part, the value is evaluated and
        /// stored in a variable or assigned through setProperty; without one, the name is read from
        /// a variable or through getProperty. A result that counts as an object under isObject
        /// becomes the target of a following block.
        /// </summary>
        protected virtual void applyLine(string szLine)
        {
            string szName = null;
            string szValue = null;
            // Lines with an empty name part, such as a blank line or one starting with =, do
            // nothing.
            if (parseLine(szLine, ref szName, ref szValue))
            {
                // isDim replaces the value part with the text after dim, so for dim a = 1 the name
                // part yields a and the text after = is discarded; each listed name is declared
                // with a null value.
                if (isDim(ref szName, ref szValue))
                {
                    List<string> rgFormal = new List<string>();
                    parseParameters(szValue, ref rgFormal);
                    foreach (string szFormal in rgFormal)
                    {
                        // setVariable updates an ancestor that already holds the name, so dim on a
                        // nested level only creates a local variable for names not defined up the
                        // chain. Every name is also appended to Order, which SetTemplateDef
                        // consumes.
                        setVariable(szFormal, null);
                        m_rgVariables.Order.Add(szFormal);
                    }
                    return;
                }
                string strParameters = szName;
                string strVariables = szValue;
                // Dotted chains are only split when the name part is not itself a variable or me.
                if (!containsVariable(strParameters))
                {
                    string szCommand = szLine;
                    // parseName works on the whole line and returns an empty string when = comes
                    // before any top-level dot, so x = a.b is not split here.
                    string szNext = parseName(ref szCommand);
                    if (szNext.Length != 0)
                    {
                        // For Font.Bold = true, Font is read first and becomes m_spObject, then
                        // Bold = true is applied to it; the saved object is restored once the
                        // chain ends.
                        object spObject = this.m_spObject;
                        while (szCommand.Length != 0)
                        {
                            applyLine(szCommand);
                            this.m_spObject = this.m_spObjectLine;
                            szCommand = szNext;
                            szNext = parseName(ref szCommand);
                        }
                        this.m_spObject = spObject;
                        return;
                    }
                }
                object vtValue = null;
                if (strVariables.Length != 0)
                {
                    string szPreDefined = null;
                    // Assigning to me also passes this check, and setVariable then stores me as an
                    // ordinary variable on this level.
                    if (containsVariable(strParameters, ref szPreDefined))
                    {
                        vtValue = value(strVariables);
                        m_vtApplyTemplateValue = vtValue;
                        setVariable(strParameters, vtValue);
                        if (isObject(vtValue))
                        {
                            m_spObjectLine = vtValue;
                        }
                    }
                    else
                    {
                        // setProperty evaluates the value text itself and returns the evaluated
                        // value through vtValue; on failure it records the error and throws when
                        // isThrowError allows.
                        if (this.setProperty(this.m_spObject, strParameters, strVariables, ref vtValue))
                        {
                            m_vtApplyTemplateValue = vtValue;
                            if (isObject(vtValue))
                            {
                                this.m_spObjectLine = vtValue;
                            }
                        }
                    }
                }
                else
                {
                    vtValue = null;
                    string szPreDefined = null;
                    if (containsVariable(strParameters, ref szPreDefined))
                    {
                        // Reading a variable makes its object the block target, so a line x
                        // followed by a block applies the block to the object x holds.
                        vtValue = getVariable(strParameters);
                        this.m_vtApplyTemplateValue = vtValue;
                        if (isObject(vtValue))
                        {
                            this.m_spObjectLine = vtValue;
                        }
                    }
                    else
                    {
                        if (this.getProperty(this.m_spObject, strParameters, ref vtValue))
                        {
                            this.m_vtApplyTemplateValue = vtValue;
                            if (isObject(vtValue))
                            {
                                this.m_spObjectLine = vtValue;
                            }
                        }
                        else
                        {
                            // When no member matches, the whole line is evaluated as an expression
                            // so a bare literal still yields a value; getProperty has already
                            // recorded the failed lookup as an error.
                            this.m_vtApplyTemplateValue = this.value(szLine);
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Splits an argument list on commas outside quotes, parentheses and square brackets,
        /// trimming each piece. For 1, f(2,3), "a,b" the result is 1, f(2,3) and "a,b". Empty
        /// pieces between commas are kept, but the final piece is added only when it is non-empty
        /// and all brackets are balanced.
        /// </summary>
        public static void parseParameters(string szLine, ref List<string> rgParameters)
        {
            if (szLine != null && szLine.Length != 0)
            {
                int nArt = 0;
                int nPr = 0;
                int nSr = 0;
                int i = 0;
                int nLength = szLine.Length;
                StringBuilder strCmd = new StringBuilder();
                for (; i < nLength; i++)
                {
                    // extract the arguments using ,
                    char ch = szLine[i];
                    switch (ch)
                    {
                        // arguments
                        case '"':
                        case '`':
                            {
                                char chALT = ch;
                                strCmd.Append(ch);
                                // nArt is never set in this method, so every quote mark starts a
                                // quoted run copied whole with its quote marks; a doubled quote
                                // inside becomes a single one, so "a""b" is copied as "a"b". An
                                // unterminated run extends to the end.
                                if (nArt == 0)
                                {
                                    bool bInside = true;
                                    for (i++; bInside && i < nLength; )
                                    {
                                        if (szLine[i] == chALT && i + 1 < nLength && szLine[i + 1] == chALT)
                                        {
                                            strCmd.Append(chALT);
                                            i++;
                                        }
                                        else
                                        {
                                            bInside = szLine[i] != chALT;
                                            strCmd.Append(szLine[i]);
                                        }
                                        if (bInside)
                                        {
                                            i++;
                                        }
                                    }
                                }
                                else
                                {
                                    strCmd.Append(szLine[i]);
                                }
                            }
                            continue;

                        case ',':
                            if (nPr != 0 || nSr != 0)
                            {
                                break;
                            }
                            // separator detected
                            rgParameters.Add(strCmd.ToString().Trim());
                            strCmd = new StringBuilder();
                            nArt = 0;
                            continue;
                        case '(':
                            nPr++;
                            break;

                        case ')':
                            nPr--;
                            break;

                        case '[':
                            nSr++;
                            break;

                        case ']':
                            nSr--;
                            break;
                    }
                    // regular char - simply add it to strCmd
                    strCmd.Append(ch);
                }
                string strValue = strCmd.ToString().Trim();
                if (strValue.Length != 0 && nPr == 0 && nSr == 0)
                {
                    rgParameters.Add(strValue);
                }
            }
        }
        /// <summary>
        /// Splits a line at the first = outside quotes into a trimmed name part and value part;
        /// later = signs stay in the value. A single quote outside strings ends the scan as a
        /// comment. Quoted runs are copied with their quote marks, so Caption = "a=b" ' note gives
        /// Caption and "a=b". Returns false when the name part is empty.
        /// </summary>
        protected virtual bool parseLine(string szLine, ref string strName, ref string strValue)
        {
            if (szLine != null)
            {
                bool bString = false;
                StringBuilder[] szValue = { new StringBuilder(), new StringBuilder() };
                int i = 0;
                int nLength = szLine.Length;
                int nArt = 0;
                int j = 0;
                // The scan runs in a single pass: j moves from 0 to 1 inside it when = is found,
                // so the outer loop's second round finds nothing left to read.
                for (j = 0; j < 2; j++)
                {
                    while (!bString && i < nLength)
                    {
                        char ch = szLine[i];
                        bool bAdd = false;
                        switch (ch)
                        {
                            // Once bString is set, no further characters are added and both rounds
                            // stop.
                            case '\'':
                                bString = true;
                                break;
                            case '"':
                            case '`':
                                {
                                    char chALT = ch;
                                    if (!bString)
                                    {
                                        szValue[j].Append(ch);
                                        if (nArt == 0)
                                        {
                                            bool bInside = true;
                                            for (i++; bInside && i < nLength; )
                                            {
                                                if (szLine[i] == chALT && i + 1 < nLength && szLine[i + 1] == chALT)
                                                {
                                                    szValue[j].Append(chALT);
                                                    i++;
                                                }
                                                else
                                                {
                                                    bInside = szLine[i] != chALT;
                                                    szValue[j].Append(szLine[i]);
                                                }
                                                if (bInside)
                                                {
                                                    i++;
                                                }
                                            }
                                        }
                                        else
                                        {
                                            szValue[j].Append(szLine[i]);
                                        }
                                    }
                                }
                                break;
                            case '=':
                                bAdd = true;
                                if (j == 0)
                                {
                                    bAdd = false;
                                    j = 1;
                                }
                                break;
                            default:
                                bAdd = true;
                                break;
                        }
                        if (bAdd && !bString)
                        {
                            szValue[j].Append(szLine[i]);
                        }
                        i++;
                    }
                }
                strName = szValue[0].ToString().Trim();
                strValue = szValue[1].ToString().Trim();
                return strName.Length != 0;
            }
            return false;
        }
        /// <summary>
        /// Splits name(args) at the first opening parenthesis; the text up to the last closing
        /// parenthesis is split by parseParameters. Item(1, "a") gives Item with the arguments 1
        /// and "a". A name without a parenthesis is returned untrimmed with no arguments.
        /// </summary>
        protected static void parseName(string szName, ref string strName, ref List<string> rgParameters)
        {
            strName = szName;
            int n = strName.IndexOf('(');
            if (n >= 0)
            {
                strName = strName.Substring(0, n).Trim();
                string szParameters = szName.Substring(n + 1, szName.Length - (n + 1));
                n = szParameters.LastIndexOf(')');
                if (n >= 0)
                {
                    szParameters = szParameters.Remove(/*StartIndex*/n, szParameters.Length - n/*Count*/);
                }
                szParameters = szParameters.Trim();
                parseParameters(szParameters, ref rgParameters);
            }
        }
        /// <summary>
        /// Cuts strName at its first dot outside quotes and parentheses and returns the text after
        /// it, leaving the first segment in strName. It returns an empty string and leaves strName
        /// unchanged when the text is a number, when = appears outside parentheses before any such
        /// dot, or when there is no dot. For a(1.5).b it leaves a(1.5) and returns b.
        /// </summary>
        protected static string parseName(ref string strName)
        {
            string szParameters = "";
            if (isNumber(strName))
            {
                return szParameters;
            }
            if (strName != null)
            {
                int nArt = 0;
                int nA1 = 0;
                int nLength = strName.Length;
                for (int i = 0; i < nLength; i++)
                {
                    char ch = strName[i];
                    switch (ch)
                    {
                        case '"':
                        case '`':
                            // Only the quote character that opened a string closes it; a different
                            // quote inside is ignored.
                            nArt = nArt == 0 ? ch : (nArt == ch ? 0 : nArt);
                            break;

                        case '(':
                            if (nArt != 0)
                            {
                                break;
                            }
                            nA1++;
                            break;

                        case ')':
                            if (nArt != 0)
                            {
                                break;
                            }
                            nA1--;
                            break;

                        case '.':
                            if (nArt != 0 || nA1 != 0)
                            {
                                break;
                            }
                            szParameters = strName.Substring(i + 1, nLength - (i + 1));
                            strName = strName.Remove( /*StartIndex*/i, nLength - i/*Count*/);
                            return szParameters;

                        case '=':
                            if (nArt != 0 || nA1 != 0)
                            {
                                break;
                            }
                            return "";
                    }
                }
            }
            return "";
        }
        /// <summary>
        /// Evaluates each argument text with value() in order. With no arguments both the list and
        /// the result are null; an exception stops the loop and is returned, with the list holding
        /// the values evaluated so far.
        /// </summary>
        protected virtual System.Exception valueParameters(object pObject, ref List<string> rgFormalParameters, out List<object> rgValueParameters)
        {
            System.Exception hRes = null;
            rgValueParameters = null;
            if (rgFormalParameters != null && rgFormalParameters.Count != 0)
            {
                try
                {
                    rgValueParameters = new List<object>();
                    foreach (string szFormal in rgFormalParameters)
                    {
                        rgValueParameters.Add(value(szFormal));
                    }
                }
                catch (System.Exception e)
                {
                    hRes = e;
                }
            }
            return hRes;
        }
        /// <summary>
        /// Runs block text in a new child level linked to pTemplate, against the object the
        /// preceding line produced. Afterwards the block target returns to the current object, so
        /// in a{b}{c} the second block runs against the current object rather than a's result.
        /// Names a block declares with dim, when not already defined up the chain, stay on the
        /// child and are gone after it.
        /// </summary>
        protected virtual object onApplyTemplate(string szTemplate, ObjectTemplate pTemplate, ref List<object> pResults)
        {
            if (szTemplate != null && szTemplate.Length != 0)
            {
                ObjectTemplate spNew = new ObjectTemplate(pTemplate);
                spNew.ApplyTemplate(this.m_spObjectLine, szTemplate);
                this.m_spObjectLine = this.m_spObject;
            }
            return null;
        }
        /// <summary>
        /// Turns value text into a typed value, trying in order a variable or me, a quoted string,
        /// true or false, RGB(...), #...#, loadpicture(...), an array and a number. Anything else
        /// is read as a property path on the current object; a path that cannot be read yields null
        /// with the error recorded. Because variables are checked first, a variable named true
        /// hides the literal.
        /// </summary>
        protected virtual object value(string szValue)
        {
            if (szValue == null || szValue.Length == 0)
            {
                return null;
            }
            if (containsVariable(szValue))
            {
                return getVariable(szValue);
            }
            object tvValue = null;
            if (isString(szValue, ref tvValue))
            {
                return tvValue;
            }
            if (isBoolean(szValue, ref tvValue))
            {
                return tvValue;
            }
            if (isColor(szValue, ref tvValue))
            {
                return tvValue;
            }
            if (isDate(szValue, ref tvValue))
            {
                return tvValue;
            }
            if (isPicture(szValue, ref tvValue))
            {
                return tvValue;
            }
            // isArray here never matches, so evaluation moves on to numbers unless a subclass
            // overrides it.
            if (isArray(szValue, ref tvValue))
            {
                return tvValue;
            }
            // Hex text like 0x1F gives a uint of 31, whole numbers give an int and decimals give a
            // double.
            if (isNumber(szValue, ref tvValue))
            {
                return tvValue;
            }
            tvValue = null;
            object spObject = this.m_spObject;
            string szPropertyName = szValue;
            // For Font.Size, every segment but the last is applied with applyLine and becomes
            // m_spObject in turn, and the last is read with getProperty; the saved object is then
            // restored. Those applyLine calls also update m_spObjectLine and
            // m_vtApplyTemplateValue.
            string szNextName = parseName(ref szPropertyName);
            if (szNextName.Length != 0)
            {
                for (; szPropertyName.Length != 0; )
                {
                    this.applyLine(szPropertyName);
                    this.m_spObject = this.m_spObjectLine;
                    szPropertyName = szNextName;
                    szNextName = parseName(ref szPropertyName);
                    if (szNextName.Length == 0)
                    {
                        break;
                    }
                }
            }
            getProperty(this.m_spObject, szPropertyName, ref tvValue);
            this.m_spObject = spObject;
            return tvValue;
        }
        /// <summary>
        /// Converts through Convert.ToInt32, which rounds non-integers to the nearest integer with
        /// ties to even, so 2.5 gives 2. A Color, which Convert cannot handle, becomes its Win32
        /// value; any other failure gives 0.
        /// </summary>
        protected virtual int toInt32(object vtValue)
        {
            int lRes = 0;
            if (vtValue != null)
            {
                try
                {
                    lRes = Convert.ToInt32(vtValue);
                }
                catch (System.Exception)
                {
                    if (vtValue.GetType() == typeof(Color))
                    {
                        lRes = System.Drawing.ColorTranslator.ToWin32((Color)vtValue);
                    }
                }
            }
            return lRes;
        }
        /// <summary>
        /// Converts an evaluated value to a member's parameter or property type before reflection
        /// uses it. Null values, values already of the exact type, types not listed such as Byte or
        /// Decimal, and values whose conversion throws all pass through unchanged. An int becomes a
        /// Color through ColorTranslator.FromWin32, so 255 gives red, and a number becomes a
        /// DateTime as an OLE Automation date. Enums receive a plain int.
        /// </summary>
        protected virtual object toType(object vtValue, System.Type type)
        {
            object lRes = vtValue;
            if (lRes != null && lRes.GetType() != type)
            {
                try
                {
                    if (type == typeof(string))
                    {
                        lRes = lRes.ToString();
                    }
                    else if (type == typeof(Color))
                    {
                        lRes = ColorTranslator.FromWin32(Convert.ToInt32(lRes));
                    }
                    else if (type == typeof(Boolean))
                    {
                        lRes = Convert.ToBoolean(lRes);
                    }
                    else if (type == typeof(DateTime))
                    {
                        lRes = DateTime.FromOADate(Convert.ToDouble(lRes));
                    }
                    else if (type.IsEnum == true)
                    {
                        lRes = Convert.ToInt32(lRes);
                    }
                    else if (type == typeof(Int64))
                    {
                        lRes = Convert.ToInt64(lRes);
                    }
                    else if (type == typeof(UInt64))
                    {
                        lRes = Convert.ToUInt64(lRes);
                    }
                    else if (type == typeof(int))
                    {
                        // Going through toInt32 lets a Color be passed where an int is expected.
                        lRes = toInt32(lRes);
                    }
                    else if (type == typeof(uint))
                    {
                        // Converts through toInt32 first, so a negative result makes
                        // Convert.ToUInt32 throw and the value is passed on unchanged.
                        lRes = Convert.ToUInt32(toInt32(lRes));
                    }
                    else if (type == typeof(Int16))
                    {
                        lRes = Convert.ToInt16(lRes);
                    }
                    else if (type == typeof(UInt16))
                    {
                        lRes = Convert.ToUInt16(lRes);
                    }
                    else if (type == typeof(Single))
                    {
                        lRes = Convert.ToSingle(lRes);
                    }
                    else if (type == typeof(Double))
                    {
                        lRes = Convert.ToDouble(lRes);
                    }
                }
                catch (System.Exception)
                {
                }
            }
            return lRes;
        }
        /// <summary>
        /// Search criteria handed to FindMembers and passed on to DelegateToGetMember. Name is the
        /// text matched and may gain a 32 suffix or a set_ or get_ prefix during lookup, while
        /// OriginalName keeps the script's name for error messages. ParameterCount is the exact
        /// number of parameters or index parameters a member must have; Parameters only signals
        /// that arguments were given, which turns on overload sorting.
        /// </summary>
        protected class findMemberInfo
        {
            internal string Name;
            internal string OriginalName;
            internal int ParameterCount;
            internal List<object> Parameters;
            internal findMemberInfo(string _Name, int _ParameterCount)
            {
                OriginalName = Name = _Name;
                ParameterCount = _ParameterCount;
                Parameters = null;
            }
            internal findMemberInfo(string _Name, int _ParameterCount, ref List<object> _Parameters)
            {
                OriginalName = Name = _Name;
                ParameterCount = _ParameterCount;
                Parameters = _Parameters;
            }
        }
        /// <summary>
        /// Finds public instance members whose name and parameter count match findInfo. A null
        /// object gives E_FAIL and no match gives DISP_E_UNKNOWNNAME, both built by
        /// HResultException.fromHResult; exceptions from reflection are returned as the result.
        /// When arguments were given and several members match, they are sorted by signatureMember
        /// with the highest score first, the order setProperty and getProperty try them in.
        /// </summary>
        protected virtual System.Exception getMembers(object pObject, findMemberInfo findInfo, out MemberInfo[] rgMembers)
        {
            rgMembers = null;
            System.Exception hRes = HResultException.fromHResult(HResultCode.E_FAIL, pObject, findInfo.OriginalName);
            if (pObject != null)
            {
                hRes = null;
                try
                {
                    System.Type pType = pObject.GetType();
                    if (pType != null)
                    {
                        MemberInfo[] tMembers = pType.FindMembers( /*Member Type*/MemberTypes.All, /*Binding Flags*/BindingFlags.Instance | BindingFlags.Public, /*Filter*/new MemberFilter(DelegateToGetMember), /*FilterCriteria as variant*/findInfo);
                        // An empty array is turned into null so a missing member is reported as an
                        // error below.
                        if (tMembers != null && tMembers.Length == 0)
                        {
                            tMembers = null;
                        }
                        rgMembers = tMembers;
                    }
                    if (rgMembers != null && findInfo.Parameters != null && findInfo.ParameterCount > 0 && rgMembers.Length > 1)
                    {
                        List<MemberInfo> rgList = new List<MemberInfo>(rgMembers);
                        rgList.Sort(new Comparison<MemberInfo>(signatureMemberComparison));
                        rgMembers = rgList.ToArray();
                    }
                    if (rgMembers == null)
                    {
                        hRes = HResultException.fromHResult(HResultCode.DISP_E_UNKNOWNNAME, pObject, findInfo.OriginalName);
                    }
                }
                catch (System.Exception e)
                {
                    hRes = e;
                }
            }
            return hRes;
        }
        /// <summary>
        /// Looks for the name with 32 appended first and falls back to the plain name, so Left
        /// finds a member called Left32 with the same parameter count when one exists. On a hit the
        /// suffixed name stays in findInfo.Name; on a miss the name is restored before the second
        /// lookup.
        /// </summary>
        protected virtual System.Exception getMember(object pObject, findMemberInfo findInfo, out MemberInfo[] rgMembers)
        {
            string szOrigName = findInfo.Name;
            findInfo.Name = findInfo.Name + "32";
            //try 32
            if (getMembers(pObject, findInfo, out rgMembers) == null)
            {
            }
            else
            {
                findInfo.Name = szOrigName;
                //try original
                return getMembers(pObject, findInfo, out rgMembers);
            }
            return null;
        }
        /// <summary>
        /// Orders members by descending signature score: a lower score compares as greater and so
        /// sorts later.
        /// </summary>
        internal int signatureMemberComparison(MemberInfo a, MemberInfo b)
        {
            int aSignature = signatureMember(a);
            int bSignature = signatureMember(b);
            if (aSignature == bSignature)
            {
                return 0;
            }
            if (aSignature < bSignature)
            {
                return 1;
            }
            return -1;
        }
        #region "signature"
        /// <summary>
        /// Scores a member's parameter list by sorting each parameter into one of three buckets
        /// with signatureType; with n parameters the score is bucket0 + n*bucket1 + 2*n*n*bucket2,
        /// and members without parameters score 0. For two parameters, (Font, int) scores 2 + 8 =
        /// 10, (int, int) scores 4 and (object, object) scores 2, so after the descending sort
        /// (Font, int) is tried first.
        /// </summary>
        internal static int signatureMember(MemberInfo m)
        {
            int lRes = 0;
            ParameterInfo[] pi = null;
            if (m is System.Reflection.PropertyInfo)
            {
                pi = ((System.Reflection.PropertyInfo)m).GetIndexParameters();
            }
            else if (m is System.Reflection.MethodInfo)
            {
                pi = ((System.Reflection.MethodInfo)m).GetParameters();
            }
            if (pi != null)
            {
                int nCount = pi.Length;
                if (nCount > 0)
                {
                    int[] ParameterTypes = { 0, 0, 0 };
                    for (int i = 0; i < nCount; i++)
                    {
                        ParameterTypes[signatureType(pi[i].ParameterType)]++;
                    }
                    lRes = ParameterTypes[0] + nCount * ParameterTypes[1] + nCount * nCount * (2 * ParameterTypes[2]);
                }
            }
            return lRes;
        }
        /// <summary>
        /// Buckets a parameter type: exactly Object is 0; types FromType maps to VT_DISPATCH,
        /// VT_VARIANT or VT_UNKNOWN, meaning other classes, interfaces and unlisted value types
        /// such as Color, are 2; the listed primitives, string, DateTime and Decimal are 1.
        /// </summary>
        internal static int signatureType(Type t)
        {
            if (t == typeof(Object))
            {
                return 0;
            }
            NETHostVarEnum vt = FromType(t);
            switch (vt)
            {
                case NETHostVarEnum.VT_DISPATCH:
                case NETHostVarEnum.VT_VARIANT:
                case NETHostVarEnum.VT_UNKNOWN:
                    return 2;
                case NETHostVarEnum.VT_ERROR:
                case NETHostVarEnum.VT_BOOL:
                default:
                    return 1;
            }
        }
        #endregion "signature"
        #region Reflection support
        /// <summary>
        /// Filter for Type.FindMembers. The name must equal findInfo.Name exactly, compared with
        /// the invariant culture and case-sensitively. Properties count their index parameters,
        /// methods their parameters and any other member kind counts as zero, and that count must
        /// equal ParameterCount, so a name with no arguments can match a field, a plain property or
        /// a parameterless method.
        /// </summary>
        public static bool DelegateToGetMember(System.Reflection.MemberInfo objMemberInfo, Object objSearch)
        {
            findMemberInfo findInfo = (findMemberInfo)objSearch;
            if (objMemberInfo.Name.Equals(findInfo.Name, StringComparison.InvariantCulture))
            {
                int lCount = 0;
                ParameterInfo[] pi = null;
                if (objMemberInfo is System.Reflection.PropertyInfo)
                {
                    pi = ((System.Reflection.PropertyInfo)objMemberInfo).GetIndexParameters();
                }
                else if (objMemberInfo is System.Reflection.MethodInfo)
                {
                    pi = ((System.Reflection.MethodInfo)objMemberInfo).GetParameters();
                }
                if (pi != null)
                {
                    lCount = pi.Length;
                }
                if (findInfo.ParameterCount != lCount)
                {
                    return false;
                }

                return true;
            }
            return false;
        }
        /// <summary>
        /// Assigns szValue to a member named by szPropertyName, which may carry arguments as in
        /// Item(0). Arguments are evaluated first; a member with that many parameters is looked up,
        /// then set_Name with one more. Candidates are tried in order until one succeeds, and the
        /// value text is evaluated anew for each one tried. Returns true on success with the
        /// evaluated value in vtValue; on failure the error is recorded against the current line
        /// and thrown when isThrowError allows.
        /// </summary>
        protected virtual bool setProperty(object pObject, string szPropertyName, string szValue, ref object vtValue)
        {
            System.Exception hRes = HResultException.fromHResult(HResultCode.E_FAIL, pObject, szPropertyName);
            if (pObject != null)
            {
                List<string> rgParameters = new List<string>();
                string strName = null;
                parseName(szPropertyName, ref strName, ref rgParameters);
                if (strName != null)
                {
                    List<object> rgValueParameters = null;
                    hRes = valueParameters(pObject, ref rgParameters, out rgValueParameters);
                    if (hRes == null)
                    {
                        var dwTonParameters = rgParameters.Count;
                        MemberInfo[] rgFoundMembers = null;
                        findMemberInfo findInfo = new findMemberInfo(strName, dwTonParameters, ref rgValueParameters);
                        hRes = getMember(pObject, findInfo, out rgFoundMembers);
                        if (hRes != null)
                        {
                            // Falls back to a setter-style method such as set_Text with one more
                            // parameter than the arguments, the last taking the value; any public
                            // method with that name and count matches.
                            findInfo.Name = "set_" + findInfo.Name;
                            findInfo.ParameterCount = findInfo.ParameterCount + 1;
                            hRes = getMember(pObject, findInfo, out rgFoundMembers);
                        }
                        findInfo = null;
                        if (hRes == null)
                        {
                            System.Type type = pObject.GetType();
                            System.Exception escape = null;
                            // The loop ends at the first candidate that completes without an
                            // exception; otherwise hRes ends up holding the exception from the
                            // last one tried.
                            for (int i = 0; i < rgFoundMembers.Length; i++)
                            {
                                escape = null;
                                try
                                {
                                    MemberInfo info = rgFoundMembers[i];
                                    if (info is System.Reflection.PropertyInfo)
                                    {
                                        System.Reflection.PropertyInfo pi = (System.Reflection.PropertyInfo)info;
                                        object[] parameters = null;
                                        if (dwTonParameters > 0)
                                        {
                                            ParameterInfo[] pis = pi.GetIndexParameters();
                                            parameters = new object[dwTonParameters];
                                            for (int ic = 0; ic < dwTonParameters; ic++)
                                            {
                                                // Index arguments are converted to the declared
                                                // index parameter types with toType.
                                                parameters[ic] = toType(rgValueParameters[ic], pis[ic].ParameterType);
                                            }

                                        }
                                        vtValue = value(szValue);
                                        pi.SetValue(pObject, toType(vtValue, pi.PropertyType), parameters);
                                        escape = null;
                                        break;
                                    }
                                    else if (info is System.Reflection.MethodInfo)
                                    {
                                        System.Reflection.MethodInfo mi = (System.Reflection.MethodInfo)info;
                                        object[] parameters = null;
                                        ParameterInfo[] pis = mi.GetParameters();
                                        parameters = new object[dwTonParameters + 1];
                                        int ic = 0;
                                        for (; ic < dwTonParameters; ic++)
                                        {
                                            parameters[ic] = toType(rgValueParameters[ic], pis[ic].ParameterType);
                                        }
                                        vtValue = value(szValue);
                                        // The value fills the slot after the arguments, at index
                                        // dwTonParameters.
                                        parameters[ic] = toType(vtValue, pis[ic].ParameterType);
                                        mi.Invoke(pObject, parameters);
                                        escape = null;
                                        break;
                                    }
                                    else if (info is System.Reflection.FieldInfo)
                                    {
                                        System.Reflection.FieldInfo fi = (System.Reflection.FieldInfo)info;
                                        vtValue = value(szValue);
                                        fi.SetValue(pObject, toType(vtValue, fi.FieldType));
                                        escape = null;
                                        break;
                                    }
                                }
                                catch (System.Exception e)
                                {
                                    escape = e;
                                }
                                if (escape == null)
                                {
                                    break;
                                }
                            }
                            hRes = escape;
                        }
                    }
                }
            }
            if (hRes != null)
            {
                setError(hRes, m_spApplyLine);
                if (isThrowError())
                {
                    // The thrown message is built by getError from the line and the exception
                    // chain; the new exception wraps hRes.InnerException rather than hRes.
                    throw new System.Exception(getError(hRes, m_spApplyLine), hRes.InnerException);
                }
            }
            return hRes == null;
        }
        /// <summary>
        /// Reads a member named by szPropertyName into vtValue, handling createobject and print
        /// before any member lookup. Otherwise a member with the given argument count is tried; for
        /// Name(args) with no such member, Name is read without arguments and Item(args) is looked
        /// up on its value; finally get_Name is tried. Candidates run in order until one completes.
        /// Returns true on success; on failure the error is recorded and thrown when isThrowError
        /// allows.
        /// </summary>
        protected virtual bool getProperty(object pObject, string szPropertyName, ref object vtValue)
        {
            System.Exception hRes = HResultException.fromHResult(HResultCode.E_FAIL, pObject, szPropertyName);
            if (pObject != null)
            {
                List<string> rgParameters = new List<string>();
                string strName = null;
                parseName(szPropertyName, ref strName, ref rgParameters);
                if (strName != null)
                {
                    List<object> rgValueParameters = null;
                    hRes = valueParameters(pObject, ref rgParameters, out rgValueParameters);
                    if (hRes == null)
                    {
                        // createobject("System.Text.StringBuilder") resolves the type with
                        // Type.GetType and creates it through its parameterless constructor. A
                        // wrong argument count or a null argument leaves E_POINTER; an unknown
                        // type name makes CreateInstance throw, and that exception becomes the
                        // result.
                        if (strName.Equals(CREATEOBJECT, StringComparison.InvariantCultureIgnoreCase))
                        {
                            hRes = HResultException.fromHResult(HResultCode.E_POINTER, pObject, szPropertyName);
                            if (rgParameters.Count == 1)
                            {
                                try
                                {
                                    object o = rgValueParameters[0];
                                    if (o != null)
                                    {
                                        System.Type t = System.Type.GetType(o.ToString());
                                        vtValue = System.Activator.CreateInstance(t);
                                        hRes = null;
                                    }
                                }
                                catch (System.Exception e)
                                {
                                    hRes = e;
                                }
                            }
                        }
                        else if (strName.Equals(PRINT, StringComparison.InvariantCultureIgnoreCase))
                        {
                            // print succeeds without assigning vtValue, which keeps whatever the
                            // caller passed in.
                            int jcnt = rgParameters.Count;
                            string szPrint = "";
                            for (int j = 0; j < jcnt; j++)
                            {
                                if (j > 0)
                                {
                                    szPrint += "\t";
                                }
                                object vtVl = value(rgParameters[j]);
                                szPrint += vtVl != null ? vtVl.ToString() : "null";
                            }
                        }
                        else
                        {
                            int lCount = rgParameters.Count;
                            MemberInfo[] rgFoundMembers = null;
                            // Without arguments the lookup asks for zero parameters, so
                            // properties, fields and parameterless methods all qualify.
                            findMemberInfo findInfo = new findMemberInfo(strName, rgValueParameters != null ? lCount : 0, ref rgValueParameters);
                            hRes = getMember(pObject, findInfo, out rgFoundMembers);
                            // Indexer fallback: for Controls(0), Controls is read as a property
                            // without arguments and Item with one parameter is then looked up on
                            // the collection it returns. pObject now refers to that collection, so
                            // the member calls below run on it. The cast throws when the match is
                            // not a property, and that exception becomes the result.
                            if (hRes != null && rgValueParameters != null && lCount > 0)
                            {
                                //property with parameters
                                findInfo.ParameterCount = 0;
                                hRes = getMember(pObject, findInfo, out rgFoundMembers);
                                if (hRes == null)
                                {
                                    try
                                    {
                                        pObject = ((System.Reflection.PropertyInfo)rgFoundMembers[0]).GetValue(pObject, null);
                                    }
                                    catch (System.Exception e)
                                    {
                                        hRes = e;
                                    }
                                    if (hRes == null && pObject != null)
                                    {
                                        findInfo.Name = "Item";
                                        findInfo.ParameterCount = lCount;
                                        hRes = getMember(pObject, findInfo, out rgFoundMembers);
                                    }
                                }
                            }
                            // Last fallback, get_Name with the argument count. When the indexer
                            // path already failed at Item, the name is Item by now, so this looks
                            // for get_Item on the collection.
                            if (hRes != null)
                            {
                                findInfo.Name = "get_" + findInfo.Name;
                                findInfo.ParameterCount = lCount;
                                hRes = getMember(pObject, findInfo, out rgFoundMembers);
                            }
                            findInfo = null;
                            if (pObject != null && hRes == null)
                            {
                                System.Type type = pObject.GetType();
                                System.Exception escape = null;
                                // Same trial order as in setProperty: a property or method gets
                                // its arguments converted with toType, and the first candidate
                                // that completes sets vtValue and ends the loop.
                                for (int i = 0; i < rgFoundMembers.Length; i++)
                                {
                                    escape = null;
                                    try
                                    {
                                        MemberInfo info = rgFoundMembers[i];
                                        if (info is System.Reflection.PropertyInfo)
                                        {
                                            System.Reflection.PropertyInfo pi = (System.Reflection.PropertyInfo)info;
                                            object[] parameters = null;
                                            if (lCount != 0)
                                            {
                                                ParameterInfo[] pis = pi.GetIndexParameters();
                                                parameters = new object[lCount];
                                                for (int ic = 0; ic < lCount; ic++)
                                                {
                                                    parameters[ic] = toType(rgValueParameters[ic], pis[ic].ParameterType);
                                                }

                                            }
                                            vtValue = pi.GetValue(pObject, parameters);
                                            escape = null;
                                            break;
                                        }
                                        else if (info is System.Reflection.MethodInfo)
                                        {
                                            System.Reflection.MethodInfo mi = (System.Reflection.MethodInfo)info;
                                            object[] parameters = null;
                                            if (lCount != 0)
                                            {
                                                ParameterInfo[] pis = mi.GetParameters();
                                                parameters = new object[lCount];
                                                for (int ic = 0; ic < lCount; ic++)
                                                {
                                                    parameters[ic] = toType(rgValueParameters[ic], pis[ic].ParameterType);
                                                }

                                            }
                                            vtValue = mi.Invoke(pObject, parameters);
                                            escape = null;
                                            break;
                                        }
                                        else if (info is System.Reflection.FieldInfo)
                                        {
                                            System.Reflection.FieldInfo fi = (System.Reflection.FieldInfo)info;
                                            vtValue = fi.GetValue(pObject);
                                            escape = null;
                                            break;
                                        }
                                    }
                                    catch (System.Exception e)
                                    {
                                        escape = e;
                                    }
                                    if (escape == null)
                                    {
                                        break;
                                    }
                                }
                                hRes = escape;
                            }
                        }
                    }
                }
            }
            if (hRes != null)
            {
                setError(hRes, m_spApplyLine);
                if (isThrowError())
                {
                    // Unlike setProperty, the message starts with the member text instead of the
                    // whole line.
                    throw new System.Exception(getError(hRes, szPropertyName), hRes.InnerException);
                }
            }
            return hRes == null;
        }
        /// <summary>
        /// me resolves through getMainObject, which a subclass can override separately.
        /// </summary>
        protected virtual object getME()
        {
            return getMainObject();
        }
        /// <summary>
        /// Walks up to the root level and returns the object its last ApplyTemplate received, so me
        /// means the same object at every nesting depth.
        /// </summary>
        protected virtual object getMainObject()
        {
            if (m_pPObjectTemplate != null)
            {
                return m_pPObjectTemplate.getMainObject();
            }
            return m_spOriginalObject;
        }
        /// <summary>
        /// Returns this level's own object, which for a child is the target of its block.
        /// </summary>
        protected virtual object getOriginalObject()
        {
            return m_spOriginalObject;
        }
        /// <summary>
        /// Searches this level's variables and then each ancestor's, stopping at the first that
        /// holds the name. When none does, the name me in any case counts as present and
        /// szPredefined is set to ME; otherwise szPredefined is left unchanged.
        /// </summary>
        protected virtual bool containsVariable(string szVariable, ref string szPredefined)
        {
            bool bofExists = false;
            ObjectTemplate m = this;
            while (m != null && bofExists == false)
            {
                bofExists = m.m_rgVariables.contains(szVariable);
                if (bofExists == false)
                {
                    m = m.m_pPObjectTemplate;
                }
            }
            if (bofExists == false)
            {
                if (bofExists = szVariable.Equals(ME, StringComparison.InvariantCultureIgnoreCase))
                {
                    szPredefined = ME;
                }
            }
            return bofExists;
        }
        protected virtual bool containsVariable(string szVariable)
        {
            string defined = null;
            return containsVariable(szVariable, ref defined);
        }
        /// <summary>
        /// Returns the value from the innermost level that holds the name; when no level holds it,
        /// me yields getME().
        /// </summary>
        public virtual object getVariable(string szVariable)
        {
            object vtValue = null;
            bool bofExists = false;
            ObjectTemplate m = this;
            while (m != null && !bofExists)
            {
                vtValue = m.m_rgVariables.value(szVariable, ref bofExists);
                if (!bofExists)
                {
                    m = m.m_pPObjectTemplate;
                }
            }
            if (bofExists == false && szVariable.Equals(ME, StringComparison.InvariantCultureIgnoreCase))
            {
                vtValue = getME();
            }
            return vtValue;
        }
        /// <summary>
        /// Writes to the innermost level that already holds the name, so a nested block updates the
        /// outer variable; a name found nowhere is added on this level.
        /// </summary>
        public virtual void setVariable(string szVariable, object vtValue)
        {
            bool bofExists = false;
            ObjectTemplate m = this;
            while (m != null && !bofExists)
            {
                bofExists = m.m_rgVariables.contains(szVariable);
                if (!bofExists)
                {
                    m = m.m_pPObjectTemplate;
                }
            }
            if (m == null)
            {
                m = this;
            }
            m.m_rgVariables.add(szVariable, vtValue);
        }
        #endregion
        #endregion "XScript 0.54.0644"

        #region "Types"
        /// <summary>
        /// Recognizes dim at the start of the name part when followed by a space or tab, compared
        /// case-insensitively. It then sets strName to dim and strVariables to the trimmed rest, so
        /// Dim a, b gives a, b, while dimension is not matched.
        /// </summary>
        public static bool isDim(ref string strName, ref string strVariables)
        {
            if (strName != null)
            {
                string szValue = strName;
                if (szValue.StartsWith(DIM, System.StringComparison.InvariantCultureIgnoreCase))
                {
                    szValue = szValue.Remove(0, DIM.Length);
                    if (szValue.Length != 0 && SPACE.IndexOf(szValue[0]) >= 0)
                    {
                        strName = DIM;
                        strVariables = szValue.Trim();
                        return true;
                    }
                }
            }
            return false;
        }
        /// <summary>
        /// Parses three literal forms: 0x followed by hex digits gives a uint, optional signs plus
        /// digits give an int, and digits with a fractional part give a double. Any number of
        /// leading + or - signs is allowed and each - flips the sign, so --5 gives 5 and -1.25
        /// gives -1.25. Anything else, including exponents, inner spaces or a trailing dot, gives
        /// false.
        /// </summary>
        public static bool isNumber(string szValue, ref object vtValue)
        {
            if (szValue != null)
            {
                int nLength = szValue.Length;
                if (nLength > 0)
                {
                    szValue = szValue.ToUpper();
                    int i = 0;
                    int di;
                    uint ai;
                    // The hex branch succeeds only when every character after 0x is a hex digit;
                    // 0x alone gives 0, and 0x1F gives 31.
                    if (szValue.StartsWith("0X"))
                    {
                        //hex
                        for (i = 2, di = -1, ai = 0; i < nLength && (di = HEX.IndexOf(szValue[i])) >= 0; i++)
                        {
                            ai = 0x10 * ai + (uint)di;
                        }
                        if (i == nLength)
                        {
                            vtValue = ai;
                            return true;
                        }
                        return false;
                    }
                    int ab = 1;
                    for (; i < nLength && (szValue[i] == '-' || szValue[i] == '+'); i++)
                    {
                        if (szValue[i] == '-')
                        {
                            ab *= -1;
                        }
                    }
                    bool bofDigits = false;
                    // Whole digits accumulate in a double and are cast to int at the end.
                    double nA = 0;
                    int lCS = -1;
                    while (i < nLength && (lCS = DEC.IndexOf(szValue[i])) >= 0)
                    {
                        bofDigits = true;
                        nA = 10 * nA + lCS;
                        i++;
                    }
                    if (i == nLength)
                    {
                        if (bofDigits)
                        {
                            vtValue = (int)(ab < 0 ? -nA : nA);
                            return true;
                        }
                    }
                    // A fractional part needs at least one digit after the dot, while the integer
                    // part may be empty, so .5 gives 0.5 and 5. gives false.
                    if (i < nLength && szValue[i] == '.')
                    {
                        bool bofNumbers = false;
                        double nC = 0;
                        double nA1 = 1;
                        lCS = -1;
                        i++;
                        while (i < nLength && (lCS = DEC.IndexOf(szValue[i])) >= 0)
                        {
                            bofNumbers = true;
                            nC = 10 * nC + lCS;
                            nA1 *= 10;
                            i++;
                        }
                        // nA1 gains a factor of ten per digit read, so the text .25 gives 25 over
                        // 100, which is 0.25.
                        nC /= nA1;
                        if (i == nLength)
                        {
                            if (bofNumbers)
                            {
                                vtValue = ab * (nA + nC);
                                return true;
                            }
                        }
                    }
                }
            }

            return false;
        }
        public static bool isNumber(string szValue)
        {
            object vtValue = null;
            return isNumber(szValue, ref vtValue);
        }
        /// <summary>
        /// Treats any non-null value as an object except the listed integer, floating-point and
        /// boolean types. Strings, Color, DateTime, Decimal and Char therefore count as objects,
        /// and a line producing one of them makes it the target of a following block.
        /// </summary>
        public static bool isObject(object vtValue)
        {
            if (vtValue != null)
            {
                System.Type f = vtValue.GetType();
                if (f != null)
                {
                    if (f == typeof(Int16))
                    {
                        return false;
                    }
                    if (f == typeof(int))
                    {
                        return false;
                    }
                    if (f == typeof(Single))
                    {
                        return false;
                    }
                    if (f == typeof(Double))
                    {
                        return false;
                    }
                    if (f == typeof(Boolean))
                    {
                        return false;
                    }
                    if (f == typeof(sbyte))
                    {
                        return false;
                    }
                    if (f == typeof(byte))
                    {
                        return false;
                    }
                    if (f == typeof(UInt16))
                    {
                        return false;
                    }
                    if (f == typeof(uint))
                    {
                        return false;
                    }
                    if (f == typeof(Int64))
                    {
                        return false;
                    }
                    if (f == typeof(UInt64))
                    {
                        return false;
                    }
                    return true;
                }
            }
            return false;
        }
        /// <summary>
        /// Matches text that starts and ends with the same quote mark, double quote or backtick,
        /// and is at least two characters long; the content between them is returned after
        /// replacing the escapes \r\n and \t. Other backslash pairs stay as typed, so a lone \n is
        /// kept as two characters.
        /// </summary>
        protected virtual bool isString(string szValue, ref object vtValue)
        {
            if (szValue != null && szValue.Length != 0)
            {
                int lStrings = "\"`".Length;
                for (int k = 0; k < lStrings; k++)
                {
                    char chString = "\"`"[k];
                    if (szValue[0] == chString)
                    {
                        int nLength = szValue.Length;
                        if (nLength > 1 && szValue[nLength - 1] == chString)
                        {
                            string strVal = szValue.Substring(1, nLength - 2);
                            strVal = strVal.Replace("\\r\\n", "\r\n");
                            strVal = strVal.Replace("\\t", "\t");
                            vtValue = strVal;
                            return true;
                        }
                    }
                }
            }
            return false;
        }
        protected virtual bool isString(string szValue)
        {
            object vtValue = null;
            return isString(szValue, ref vtValue);
        }
        /// <summary>
        /// Matches only the whole text true or false in any case; surrounding spaces are not
        /// trimmed here.
        /// </summary>
        protected virtual bool isBoolean(string szValue, ref object vtValue)
        {
            if (szValue != null && szValue.Length != 0)
            {
                if (szValue.Equals(TRUE, System.StringComparison.InvariantCultureIgnoreCase))
                {
                    vtValue = true;
                    return true;
                }
                if (szValue.Equals(FALSE, System.StringComparison.InvariantCultureIgnoreCase))
                {
                    vtValue = false;
                    return true;
                }
            }
            return false;
        }
        protected virtual bool isBoolean(string szValue)
        {
            object vtValue = null;
            return isBoolean(szValue, ref vtValue);
        }
        /// <summary>
        /// Matches RGB(r, g, b) with exactly three arguments, each parsed as a decimal integer
        /// string; the arguments are not evaluated, so variables cannot be used. If one fails to
        /// parse, it and the ones after it stay 0 but the match still succeeds, so RGB(255, x, 9)
        /// gives red.
        /// </summary>
        protected virtual bool isColor(string szValue, ref object vtValue)
        {
            if (szValue != null && szValue.Length != 0)
            {
                string szFoundValue = null;
                if (isFunction(szValue, RGB + "(", ")", ref szFoundValue))
                {
                    szFoundValue = szFoundValue.ToLower();
                    List<string> rgParameters = new List<string>();
                    parseParameters(szFoundValue, ref rgParameters);
                    if (rgParameters.Count == 3)
                    {
                        int R = 0;
                        int G = 0;
                        int B = 0;
                        try
                        {
                            R = Convert.ToInt32(rgParameters[0]);
                            G = Convert.ToInt32(rgParameters[1]);
                            B = Convert.ToInt32(rgParameters[2]);
                        }
                        catch (System.Exception)
                        {
                        }
                        vtValue = Color.FromArgb(R, G, B);
                        return true;
                    }
                }
            }
            return false;
        }
        protected virtual bool isColor(string szValue)
        {
            object vtValue = null;
            return isColor(szValue, ref vtValue);
        }

        /// <summary>
        /// Checks a case-insensitive prefix and suffix and returns the text between them in
        /// strValue.
        /// </summary>
        protected virtual bool isFunction(string szValue, string szFS, string szFE, ref string strValue)
        {
            if (szValue.StartsWith(szFS, System.StringComparison.InvariantCultureIgnoreCase)
             && szValue.EndsWith(szFE, System.StringComparison.InvariantCultureIgnoreCase))
            {
                strValue = szValue.Substring(szFS.Length, szValue.Length - (szFS.Length + szFE.Length));
                return true;
            }
            return false;
        }

        /// <summary>
        /// Skips leading non-digits, reads the following run of digits as a number and leaves the
        /// rest in szValue; 12:5x gives 12 and leaves :5x.
        /// </summary>
        protected virtual ushort readWord(ref string szValue)
        {
            ushort lRes = 0;
            if (szValue != null)
            {
                int nLength = szValue.Length;
                if (nLength > 0)
                {
                    int i = 0;
                    for (; i < nLength && (szValue[i] < '0' || szValue[i] > '9'); i++) ;
                    for (; i < nLength && (szValue[i] >= '0' && szValue[i] <= '9'); i++)
                    {
                        lRes = (ushort)(10 * lRes + (szValue[i] - '0'));
                    }
                    szValue = szValue.Substring(i, nLength - i);
                }
            }
            return lRes;
        }
        /// <summary>
        /// Matches text between # marks. Empty text gives DateTime.Now; otherwise up to six numbers
        /// are read as month, day, year, hour, minute and second, with missing fields left at 0. A
        /// combination DateTime rejects, such as fewer than three numbers leaving month 0, also
        /// leaves DateTime.Now, and the match still succeeds.
        /// </summary>
        protected virtual bool isDate(string szValue, ref object vtValue)
        {
            string szFoundValue = null;
            if (isFunction(szValue, "#", "#", ref szFoundValue))
            {
                vtValue = DateTime.Now;
                if (szFoundValue != null && szFoundValue.Length != 0)
                {
                    ushort[] wData = new ushort[6];
                    int k = 0;
                    while (k < 6 && szFoundValue.Length != 0)
                    {
                        wData[k++] = readWord(ref szFoundValue);
                    }
                    try
                    {
                        vtValue = new System.DateTime(wData[2], wData[0], wData[1], wData[3], wData[4], wData[5]);
                    }
                    catch (System.Exception)
                    {
                    }
                }
                return true;
            }
            return false;
        }
        protected virtual bool isDate(string szValue)
        {
            object vtValue = null;
            return isDate(szValue, ref vtValue);
        }
        /// <summary>
        /// Matches loadpicture("path") where the argument is a quoted literal, and loads it with
        /// Image.FromFile. A failed load returns false, so value() goes on to the remaining checks
        /// and finally the property path.
        /// </summary>
        protected virtual bool isPicture(string szValue, ref object vtValue)
        {
            if (szValue != null && szValue.Length != 0)
            {
                string szParameters = null;
                if (isFunction(szValue, LOADPICTURE + "(", ")", ref szParameters))
                {
                    object vtFValue = null;
                    if (isString(szParameters, ref vtFValue))
                    {
                        try
                        {
                            vtValue = Image.FromFile(vtFValue.ToString());
                            return true;
                        }
                        catch (System.Exception)
                        {
                        }
                    }
                }
            }
            return false;
        }
        protected virtual bool isPicture(string szValue)
        {
            object vtValue = null;
            return isPicture(szValue, ref vtValue);
        }
        /// <summary>
        /// Never matches; value() moves on to number parsing. A subclass can override it to supply
        /// array literals.
        /// </summary>
        protected virtual bool isArray(string szValue, ref object vtValue)
        {
            return false;
        }
        protected virtual bool isArray(string szValue)
        {
            object vtValue = null;
            return isArray(szValue, ref vtValue);
        }
        #endregion
    }
    #endregion
}
