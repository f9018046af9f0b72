/*
 * Splits a template into event-handler blocks and ordinary text, hooks each block to a matching
 * event of an object, and applies the rest of the text to that object. parseTemplate drives two
 * callbacks. onHandleLine opens a block on a line starting with handle followed by a blank and a
 * name, and onHandleTemplate closes the last open block with its body and end offset.
 * ParseTemplateEvents then cuts the closed blocks out of the text and returns them by name.
 * AttachTemplate matches each name against the object's events and attaches it through a
 * HandleEvents set, which DettachTemplate or Dispose tears down.
 */
using System;
using System.Collections.Generic;
using System.Text;
using System.Reflection;
using System.Reflection.Emit;

namespace ex
{
  /// <summary>
  /// The ObjectEventTemplate applies a template to an object and attaches the events the template handles.
  /// </summary>
  internal class ObjectEventTemplate : ObjectTemplate, System.IDisposable
  {
    internal HandleEvents m_spHandleEvents;
    public void Dispose()
    {
      this.DettachTemplate();
    }
    /// <summary>
    /// Attach the current template, applying also the events if any.
    /// </summary>
    /// <param name="vtTemplate"></param>
    public virtual void AttachTemplate(object pObject, object vtTemplate)
    {
      this.AttachTemplate(pObject, VARIANTToTemplate(vtTemplate));
    }
    /// <summary>
    /// A byte array becomes one char per byte (65 gives A), and any other array gives an empty
    /// string. Any other value goes through ToString, and if that names an existing file, the
    /// file's contents replace it.
    /// </summary>
    public static string VARIANTToTemplate(object vtTemplate)
    {
      string szTemplate = "";
      if (vtTemplate != null)
      {
        if (vtTemplate.GetType().IsArray)
        {
          System.Array array = vtTemplate as System.Array;
          if (array != null && vtTemplate.GetType().GetElementType() == typeof(byte))
          {
            System.Text.StringBuilder sb = new System.Text.StringBuilder();
            foreach (byte b in array)
            {
              sb.Append(System.Convert.ToChar(b));
            }
            szTemplate = sb.ToString();
          }
        }
        else
        {
          szTemplate = vtTemplate.ToString();
          string pContent = "";
          if (LoadTextFile(szTemplate, ref pContent))
          {
            szTemplate = pContent;
          }
        }
      }
      return szTemplate;
    }
    /// <summary>
    /// Returns false when the file is missing or reading it throws, and pContent is then left
    /// unchanged.
    /// </summary>
    internal static bool LoadTextFile(string szFileName, ref string pContent)
    {
      if (System.IO.File.Exists(szFileName))
      {
        try
        {
          pContent = System.IO.File.ReadAllText(szFileName);
          return true;
        }
        catch (System.Exception)
        {
        }
      }
      return false;
    }
    public virtual void AttachTemplate(object pObject, string szTemplate)
    {
      // Previous handlers and state are dropped first, so a second call does not leave the first
      // template's handlers subscribed.
      this.DettachTemplate();

      if (pObject != null && szTemplate != null)
      {
        mapTemplateEvents mapEventsTemplate = new mapTemplateEvents();
        string szRemaining = this.ParseTemplateEvents(szTemplate, ref mapEventsTemplate);

        // With no handler blocks the original text is applied as is; with blocks, only the text
        // left after cutting them out is applied.
        if (!mapEventsTemplate.empty())
        {
          mapHandleEvents mapEvents = new mapHandleEvents();
          CollectEvents(pObject, ref mapEvents);

          HandleEvent ev;
          foreach (var pair in mapEventsTemplate)
          {
            ev = new HandleEvent();
            if (ev != null)
            {
              ev.Name = pair.Value.Name;
              // Shares the parsed list; RuntimeHandleEvent copies it when the event is attached.
              ev.Parameters = pair.Value.Parameters;
              ev.Body = pair.Value.Body;
              // Blocks that name no event of the object are skipped without error.
              if (correctEvent(ref ev, ref mapEvents))
              {
                this.attachEvent(pObject, ref ev);
              }
            }
          }
          szTemplate = szRemaining;
        }

        this.ApplyTemplate(pObject, szTemplate);
      }
    }
    private class EHandleTemplateBase
    {
      public string Name = "";
      public List<string> Parameters = new List<string>(); // parametri la funcsia evenimentului
      public string Body = "";
    };
    private class EHandleTemplate : EHandleTemplateBase
    {
      /// <summary>
      /// Character offsets into the original template; End minus Start is the length that is cut
      /// out.
      /// </summary>
      public int Start;
      public int End; // positon in the template
      public bool Completed; // event is complete
      public virtual void CopyTo(ref EHandleTemplateBase e)
      {
        e.Name = this.Name;
        e.Parameters.Clear();
        e.Parameters.AddRange(this.Parameters);
        e.Body = this.Body;
      }
    };
    private class mapTemplateEvents : Dictionary<string, EHandleTemplateBase>
    {
      public virtual bool empty()
      {
        return (Count == 0);
      }
    };
    protected virtual Object onHandleLine(string szLine, ObjectTemplate pTemplate, ref List<object> pResults)
    {
      if (szLine != null && szLine.Length != 0)
      {
        // Any new line first drops an open block left at the end of pResults, so a handle line
        // with no body after it is discarded.
        if (pResults != null && pResults.Count > 0) // if one event is not completed reject it
        {
          EHandleTemplate eLast = pResults[pResults.Count - 1] as EHandleTemplate;
          if (eLast != null && !eLast.Completed)
          {
            pResults.RemoveAt(pResults.Count - 1);
          }
        }
        // Needs more than six characters so that the character after handle exists, and that
        // character must pass IsEmpty. The prefix test ignores case; e.g. handle Click(sender)
        // gives the name text Click(sender), which parseName splits.
        if (szLine.Length > ("handle".Length) && (szLine.ToLower().StartsWith("handle")))
        {
          int nLen = ("handle".Length);
          if (ObjectTemplateBody.IsEmpty(szLine[nLen]))
          {
            string szName = szLine.Substring(nLen).Trim();
            EHandleTemplate e = new EHandleTemplate();
            if (e != null)
            {
              e.Completed = false;
              parseName(szName, ref e.Name, ref e.Parameters);
              e.Start = GetLineStart(pTemplate);
              e.End = e.Start;
            }
            return e;
          }
        }
      }
      return null;
    }
    protected virtual Object onHandleTemplate(string szTemplate, ObjectTemplate pTemplate, ref List<object> pResults)
    {
      if (szTemplate != null && szTemplate.Length > 0)
      {
        if (pResults != null && pResults.Count > 0) // if one event is not completed reject it
        {
          // Only the last entry is completed, and only once; a body with no open block before it
          // is ignored.
          EHandleTemplate e = pResults[pResults.Count - 1] as EHandleTemplate;
          if (e != null && !e.Completed)
          {
            e.Completed = true;
            e.Body = szTemplate;
            e.End = GetLineEnd(pTemplate);
          }
        }
      }
      return null;
    }

    static int GetLineStart(ObjectTemplate Template)
    {
      return Template.m_strTemplate.GetLineStart();
    }
    static int GetLineEnd(ObjectTemplate Template)
    {
      return Template.m_strTemplate.GetLineEnd();
    }
    string ParseTemplateEvents(string szTemplate, ref mapTemplateEvents pTemplateEvents)
    {
      string szProcessed = "";
      if (pTemplateEvents != null)
      {
        pTemplateEvents.Clear();
      }
      if (szTemplate != null)
      {
        szProcessed = szTemplate;
        List<object> pResults = new List<object>();
        parseTemplate(szTemplate, 
          onHandleLine, onHandleTemplate, ref pResults);
        // nRemove counts the characters already cut, shifting later offsets into the shortened
        // string; e.g. blocks at 10..30 and 50..70 are removed at 10 and then at 30, 20 characters
        // each.
        int nRemove = 0;
        foreach (object obj in pResults)
        {
          EHandleTemplate e = obj as EHandleTemplate;
          if (e != null)
          {
            int nCount = e.End - e.Start;
            szProcessed = szProcessed.Remove(e.Start - nRemove, nCount);
            nRemove += nCount;
            if (pTemplateEvents != null)
            {
              EHandleTemplateBase ev = new EHandleTemplateBase();
              e.CopyTo(ref ev);
              // Dictionary.Add throws if two blocks carry the same name.
              pTemplateEvents.Add(ev.Name, ev);
            }
          }
        }
      }
      return szProcessed;
    }
    public virtual void DettachTemplate()
    {
      if (m_spHandleEvents != null)
      {
        m_spHandleEvents.Dettach();
        m_spHandleEvents = null;
      }
      // Object references and template variables are cleared too, so nothing of the previous
      // object is kept.
      this.innerValue = null;
      this.m_spObject = null;
      this.m_spOriginalObject = null;
      this.m_spObjectLine = null;
      m_rgVariables.clear();
    }
    /// <summary>
    /// The map is cleared first, then filled with the object's public events keyed by name, each
    /// holding its EventInfo.
    /// </summary>
    private static void CollectEvents(object pObject, ref mapHandleEvents mapEvents)
    {
      if (mapEvents != null)
      {
        mapEvents.Clear();
        if (pObject != null)
        {
          Type clsObject = pObject.GetType();

          EventInfo[] rgEvenets = clsObject.GetEvents();
          foreach (EventInfo s in rgEvenets)
          {
            // Every event with a delegate type is collected, whether that type is nested or
            // top-level.
            if (s.EventHandlerType != null)
            {
              HandleEvent ev = new HandleEvent();
              if (ev != null)
              {
                ev.Name = s.Name;
                ev.EventInfo = s;
                mapEvents.Add(s.Name, ev);
              }
            }
          }
        }
      }
    }
    /// <summary>
    /// Tries the exact name first and then the name with Event appended, so Click also finds
    /// ClickEvent; on a match the EventInfo is copied into ev.
    /// </summary>
    private static bool correctEvent(ref HandleEvent ev, ref mapHandleEvents mapObjectEvents)
    {
      if (mapObjectEvents != null)
      {
        String szEvent = ev.Name;
        bool bExists = mapObjectEvents.ContainsKey(szEvent);
        if (!bExists)
        {
          szEvent += "Event";
          bExists = mapObjectEvents.ContainsKey(szEvent);
        }
        if (bExists)
        {
          ev.EventInfo = mapObjectEvents[szEvent].EventInfo;
          return true;
        }
      }
      return false;
    }
    internal virtual bool attachEvent(object pObject, ref HandleEvent ev)
    {
      // The handler set is created on first use and bound to that call's object; later calls reuse
      // it until DettachTemplate clears it.
      if (m_spHandleEvents == null)
      {
        m_spHandleEvents = new HandleEvents(pObject);
      }
      return m_spHandleEvents != null && m_spHandleEvents.AttachEvent(ref ev);
    }
  };
}
