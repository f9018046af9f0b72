/*
 * Splits a template string into logical lines that a caller pulls one at a time. Assign sets the
 * buffer and rewinds the read position. Each GetLine call then consumes characters up to the next
 * newline, or up to the next semicolon that is outside quotes and comments, and returns the text
 * without the delimiter. Text between matching double quotes or backticks, and everything after a
 * single quote outside quotes, cannot end a line on a semicolon.
 */
using System;
using System.Collections.Generic;
using System.Text;

using System.Runtime.InteropServices;       // DllImport
using System.Collections;                   // IEnumerator

namespace ex
{
	class ObjectTemplateBody
	{
        protected string sBuffer;
        protected int nPosition;
        protected int nLength;

		protected int nGetLineStart = -1;
		protected int nGetLineEnd = -1;

		static char _Delim1 = '\n';
		static char _Delim2 = '\r';
		static char _Delim3 = ';';
		static char _Ignore1 = '\"';
		static char _Ignore2 = '`';
		static char _Comment = '\'';
	
        public virtual void Assign(String szTemplate)
        {
		    nPosition = nLength = 0;
            sBuffer = szTemplate;
            if (sBuffer != null)
                nLength = sBuffer.Length;
        }

		public virtual bool GetLine(ref String strLine, bool bATrim)
        {
			StringBuilder sTmp = new StringBuilder();

			bool bResult = false;
			bool bReading = true;
			char chIgnore = '\0';
			char chComment = '\0';

			// The method returns true once any character is consumed, even if it is only a
			// delimiter, so a blank line gives true with an empty string; it returns false only at
			// the end of the buffer. For example, a;`b;c` followed by CR LF reads as a and then as
			// `b;c`.
			while (bReading && nPosition < nLength)
			{
				bResult = true;
				char ch = sBuffer[ nPosition ];
				nPosition ++;

				if (ch == _Delim2)
					continue;
				
				if (ch == _Delim1)
				{
					bReading = false;
					break ;
				}

				if ((chIgnore == '\0') && (chComment == '\0'))
				{
					if (ch == _Delim3)
					{
						bReading = false;
						break ;
					}
				}

				sTmp.Append(ch);

				if (chIgnore == '\0' && ch == _Comment)
				{
					chComment = ch;
				}

				if (chComment == '\0')
				{
					// A quote opens ignore mode, and only the same quote character closes it. Once
					// a comment has started, quotes toggle nothing until the line ends.
					if ((chIgnore == ch) || ((chIgnore == '\0') && ((ch == _Ignore1) || (ch == _Ignore2))))
					{
						chIgnore = (chIgnore == '\0') ? ch : '\0';
					}
				}
			}
			
			strLine = sTmp.ToString();
			if (bResult)
				if (bATrim)
					strLine = strLine.Trim();
            return bResult;
        }

		public virtual bool GetLine(ref String strLine)
		{
			// Records the buffer offsets before and after the call; the end offset lies past the
			// consumed delimiter.
			nGetLineStart = nPosition;
			bool bResult = GetLine(ref strLine, true);
			nGetLineEnd = nPosition;

			return bResult;
		}

		public virtual int GetLineStart()
		{
			return nGetLineStart;
		}

		public virtual int GetLineEnd()
		{
			return nGetLineEnd;
		}

		public virtual string GetLineEndOn()
		{
			return EOL();
		}

		public static bool IsEmpty(char c)
		{
			switch(c)
			{
				case ' ':
				case '\t':
					return true;
			}
			return false;
		}

		private static String EOL()
        {
            String szEOL = "";
            
			szEOL += _Delim2;
			szEOL += _Delim1;
            
			return szEOL;
        }
	}
}
