/*
 * Holds named values in a dictionary, plus an Order list of names. add only sets the value and
 * leaves Order untouched.
 */
using System;
using System.Collections.Generic;

namespace ex
{
	class variables:Dictionary<string,object>
	{
		internal List<string>Order = new List<string>();

		public virtual void add(String szVariable, Object vtValue)
		{
			this[szVariable] = vtValue;
		}

		public virtual void addVariables(ref variables vars)
		{
            foreach (KeyValuePair<string, object> keyValue in vars)
                this[keyValue.Key] = keyValue.Value;

            // Keys are appended to Order only if not already present, so no duplicates
            // accumulate.
            foreach ( string str in vars.Order )
                if ( !Order.Contains(str) )
                    Order.Add(str);

			// After the merge the source is emptied, its values and its Order alike. Keys that
			// already exist here are overwritten by the source's values.
			vars.clear();
		}

		public virtual void refreshVariables(ref variables vars)
		{
            // Only keys already present are updated. New names in vars are ignored, and vars is
            // left intact.
            foreach (KeyValuePair<string, object> keyValue in vars)
                if ( contains(keyValue.Key) )
                    this[keyValue.Key] = keyValue.Value;
		}

		public virtual void clear()
		{
			Clear();
            Order.Clear();
		}

		public virtual bool contains(String szVariable)
		{
            return ContainsKey(szVariable);
		}

		public virtual Object value(String szVariable, ref bool bContains)
		{
			// bContains tells a stored null apart from a missing name, since both return null.
			bContains = contains(szVariable);
			if (bContains)
				return this[szVariable];

			return null;
		}

		public virtual Object value(String szVariable)
		{
			bool bContains = false;
			return value(szVariable, ref bContains);
		}
	}
}
