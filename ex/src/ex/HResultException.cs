/*
 * Builds exceptions from HResultCode values and gives each a readable Message. Both constructors
 * are protected, so the static fromHResult factories are the way in; they store the code in
 * HResult and, optionally, a free-text detail that Message appends in parentheses.
 */
using System;

namespace ex
{
	class HResultException : Exception
	{
		public String AdditionalInfo;

        protected HResultException(int hResult)
        {
			HResult = hResult;
        }

        protected HResultException(int hResult, String sAdditionalInfo)
        {
            HResult = hResult;
            AdditionalInfo = sAdditionalInfo;
        }

		public override String Message
		{
			get
			{
				String Msg = null;

                // The signed HResult is reinterpreted as unsigned before it is matched against the
                // enum. Codes not listed here fall back to the base Exception message.
                switch ((HResultCode)(UInt32)HResult)
                {
                    case HResultCode.E_POINTER:
                        Msg = "Invalid pointer";
                        break;
                    case HResultCode.EX_FIND_ERROR:
                        Msg = "Unspecified error";
                        break;
                    case HResultCode.DISP_E_UNKNOWNNAME:
                        Msg = "Unknown property / method / identifer / variable";
                        break;
                    default:
                        Msg = base.Message;
                        break;
                }

				// Detail is appended only when it is non-empty, e.g. E_POINTER with detail "x"
				// yields "Invalid pointer (x)".
				if (Msg != null && AdditionalInfo != null && AdditionalInfo.Length > 0)
					Msg += " (" + AdditionalInfo + ")";

				return Msg;
			}
		}

		public static HResultException fromHResult(HResultCode hResult)
		{
            return new HResultException((int)hResult);
		}
        
		public static HResultException fromHResult(HResultCode hResult, String sAdditionalInfo)
		{
			return new HResultException((int)hResult, sAdditionalInfo);
		}

        /// <summary>
        /// Detail is the context followed by the runtime type's full name, e.g. context "Load" and
        /// a string object give "Load, System.String". A null object leaves the detail empty, so
        /// Message gets no suffix.
        /// </summary>
        internal static HResultException fromHResult(HResultCode hResult, Object pAdditionalInfoType, String sContext)
        {
            String sAdditionalInfo = "";

            if (pAdditionalInfoType != null)
            {
                sAdditionalInfo += sContext;

                Type _rtt = pAdditionalInfoType.GetType();
                if (_rtt != null)
                {
                    if (sAdditionalInfo.Length > 0) 
                        sAdditionalInfo += ", ";
                    sAdditionalInfo += _rtt.FullName; 
                }
            }

            return new HResultException((int)hResult, sAdditionalInfo);
        }
	}
}
