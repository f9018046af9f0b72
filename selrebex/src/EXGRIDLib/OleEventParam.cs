/*
 * Exposes one event parameter held behind a native handle: Name and Value read it through
 * WOLEPGVar, and the Value setter writes it through WOLEPSVar, both in the exgrid.net library,
 * with Name passing ID 1 and Value passing ID 2.
 */
using System;
using System.Runtime.InteropServices;
using System.ComponentModel;
namespace selrebex.EXGRIDLib
{
    public class OleEventParam
    {
        protected IntPtr m_nHandle = IntPtr.Zero;
        /// <summary>
        /// Only code inside this assembly can create an instance, and the handle is stored without
        /// any check.
        /// </summary>
        internal OleEventParam(IntPtr nHandle)
        {
            m_nHandle = nHandle;
        }

        [DllImport("exgrid.net", EntryPoint = "WOLEPGVar")]
        static extern private void WOLEPGVar(IntPtr Handle, int ID, ref object Result);

        [DllImport("exgrid.net", EntryPoint = "WOLEPSVar")]
        static extern private void WOLEPSVar(IntPtr Handle, int ID, object Value);

        [Description("Retrieves the name of the event's parameter.")]
        public string Name
        {
            get
            {
                object vRes = null;
                WOLEPGVar(m_nHandle, 1, ref vRes);
                return vRes.ToString();
            }
        }

        [Description("Retrieves or sets  the value of the event's parameter.")]
        public object Value
        {
            get
            {
                object vRes = null;
                // vRes starts null and is passed by reference, so the native call fills it in.
                WOLEPGVar(m_nHandle, 2, ref vRes);
                return vRes;
            }
            set
            {
                // The setter uses the same ID, 2, as the getter.
                WOLEPSVar(m_nHandle, 2, value);
            }
        }
    }
}
