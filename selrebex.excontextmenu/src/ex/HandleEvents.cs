/*
 * Binds handler blocks written in a text template to a target object's .NET events, then applies
 * the remaining text to that object. AttachTemplate cuts each "handle Name(params)" block out
 * through the parse callbacks, matches it to a public event, and attaches a RuntimeHandleEvent
 * whose delegate is IL emitted at runtime. When the event fires, that delegate packs its arguments
 * into a name-to-value dictionary and calls the static EventListener with its runtime ID.
 * EventListener looks the handler up in a static registry and applies its body. DettachTemplate,
 * which Dispose also runs, undoes all of this.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Reflection;
using System.Reflection.Emit;

namespace ex
{
	/// <summary>
	/// One template handler; EventInfo stays null until correctEvent finds a matching event.
	/// </summary>
	internal class HandleEvent
	{
		public EventInfo EventInfo = null;
		public String Name = "";
		public List<String> Parameters = new List<String>();
		public String Body = "";
	}

	/// <summary>
	/// Event descriptors keyed by event name; empty() is true when none were collected.
	/// </summary>
	internal class mapHandleEvents : Dictionary<String, HandleEvent>
	{
		public virtual bool empty()
		{
			return this.Count == 0;
		}
	}

	// Runtime Handle Event
	internal class RuntimeHandleEvent : HandleEvent
	{
		protected Delegate m_pEventDelegate = null;
		protected object m_spObject = null;
		/// <summary>
		/// Registry key, also baked into the emitted IL so that a firing can find this handler.
		/// </summary>
		protected int m_nRuntimeID = 0;

		/// <summary>
		/// The counter starts at 1 and is pre-incremented, so the first handler gets ID 2 and the
		/// next gets 3.
		/// </summary>
		internal RuntimeHandleEvent(ref HandleEvent ev)
		{
			m_nRuntimeID = ++ms_nRuntimeID;
			m_spObject = null;
			this.Name = ev.Name;
			this.Parameters.AddRange(ev.Parameters);
			this.Body = ev.Body;
			this.EventInfo = ev.EventInfo;
		}

		/// <summary>
		/// Subscribes a delegate matching the event type's Invoke signature. A second Attach on one
		/// instance makes the registry Add throw, because the ID is reused.
		/// </summary>
		internal void Attach(object pObject)
		{
			MethodInfo methodInfo = EventInfo.EventHandlerType.GetMethod("Invoke");

			if (methodInfo != null)
			{
				m_pEventDelegate = CreateDynEvent(methodInfo);
				if (m_pEventDelegate != null)
				{
					m_spObject = pObject;
					EventInfo.AddEventHandler(pObject, m_pEventDelegate);
				}
			}
			// Registered even when no delegate was built; EventListener ignores IDs not found
			// here.
			ms_spRuntimeHandleEvents.Add(this.m_nRuntimeID, this);
		}

		internal void Dettach(object pObject)
		{
			if (m_pEventDelegate != null)
			{
				EventInfo.RemoveEventHandler(pObject, m_pEventDelegate);
				m_pEventDelegate = null;
				m_spObject = null;
			}
			ms_spRuntimeHandleEvents.Remove(this.m_nRuntimeID);
		}

		/// <summary>
		/// One firing's argument names and boxed values; ToString lists them as "name = value"
		/// lines, writing "null" for null values.
		/// </summary>
		public class RuntimeHandleParamsEvent : Dictionary<String, object>
		{
			public override String ToString()
			{
				String szValues = "";
				foreach (KeyValuePair<string, Object> spValue in this)
				{
					szValues += spValue.Key + " = ";
					if (spValue.Value != null)
						szValues += spValue.Value.ToString();
					else
						szValues += "null";
					szValues += "\r\n";
				}
				return szValues;
			}
		}

		protected static int ms_nRuntimeID = 1;
		private static System.Collections.Generic.Dictionary<int, RuntimeHandleEvent> ms_spRuntimeHandleEvents = new System.Collections.Generic.Dictionary<int, RuntimeHandleEvent>();

		/// <summary>
		/// Emits a DynamicMethod with the event delegate's parameter types. It has no instance, so
		/// for each argument it adds the parameter name and the value as object to a new
		/// dictionary, then calls EventListener with the constant runtime ID. Returns null when
		/// eventInvoke is null.
		/// </summary>
		public virtual Delegate CreateDynEvent(MethodInfo eventInvoke)
		{
			if (eventInvoke != null)
			{
				ParameterInfo[] parameters = eventInvoke.GetParameters();
				List<Type> paramTypes = new List<Type>();
				foreach (ParameterInfo param in parameters)
				{
					paramTypes.Add(param.ParameterType);
				}
				DynamicMethod dm = new DynamicMethod(Name + "DynHandler",
					eventInvoke.ReturnType, paramTypes.ToArray(), this.GetType());
				if (dm != null)
				{
					ILGenerator il = dm.GetILGenerator();

					il.DeclareLocal(typeof(RuntimeHandleParamsEvent));
					il.DeclareLocal(typeof(object));

					il.Emit(OpCodes.Newobj, typeof(RuntimeHandleParamsEvent).GetConstructor(System.Type.EmptyTypes));
					il.Emit(OpCodes.Stloc_0);
					for (int i = 0; i < paramTypes.Count; i++)
					{
						Type pType = paramTypes[i];
						il.Emit(OpCodes.Ldarg_S, i);
						il.Emit(OpCodes.Stloc_1);
						il.Emit(OpCodes.Ldloc_0);
						// Keys are the delegate's own parameter names, so an EventHandler yields
						// the variables "sender" and "e".
						il.Emit(OpCodes.Ldstr, parameters[i].Name);
						il.Emit(OpCodes.Ldloc_1);
						// a ByRef argument such as System.String& is dereferenced before boxing
						if (pType.IsByRef)
						{
							bool boValueType = true;
							Type pTypeBase = pType.GetElementType();
							// Chooses the indirect load from ObjectTemplate.FromType of the
							// element type; if that maps to VT_I4, for example, Ldind_I4 reads the
							// value, which is then boxed.
							switch(ObjectTemplate.FromType(pTypeBase))
							{
								case NETHostVarEnum.VT_BOOL:
								case NETHostVarEnum.VT_I1:
									 il.Emit(OpCodes.Ldind_I1);
									 break;
								case NETHostVarEnum.VT_UI1:
									il.Emit(OpCodes.Ldind_U1);
									break;
								case NETHostVarEnum.VT_I2:
									il.Emit(OpCodes.Ldind_I2);
									break;
								case NETHostVarEnum.VT_UI2:
									il.Emit(OpCodes.Ldind_U2);
									break;
								case NETHostVarEnum.VT_I4:
									il.Emit(OpCodes.Ldind_I4);
									break;
								case NETHostVarEnum.VT_UI4:
									il.Emit(OpCodes.Ldind_U4);
									break;
								case NETHostVarEnum.VT_I8:
								case NETHostVarEnum.VT_UI8:
									il.Emit(OpCodes.Ldind_I8);
									break;
								case NETHostVarEnum.VT_INT:
								case NETHostVarEnum.VT_UINT:
									il.Emit(OpCodes.Ldind_I);
									break;
								case NETHostVarEnum.VT_R4:
									il.Emit(OpCodes.Ldind_R4);
									break;
								case NETHostVarEnum.VT_R8:
									il.Emit(OpCodes.Ldind_R8);
									break;
								// Other structs are copied with Ldobj and boxed; references are
								// read with Ldind_Ref and need no box.
								default:
									if (pTypeBase.IsValueType)
										il.Emit(OpCodes.Ldobj, pTypeBase);
									else
									{
										il.Emit(OpCodes.Ldind_Ref);
										boValueType = false;
									}
									break;
							}
							if (boValueType)
								il.Emit(OpCodes.Box, pTypeBase);
						}
						else
							if (pType.IsValueType || pType.IsGenericParameter)
								il.Emit(OpCodes.Box, pType);

						il.Emit(OpCodes.Callvirt, typeof(RuntimeHandleParamsEvent).GetMethod("Add"));
					}
					il.Emit(OpCodes.Ldc_I4, this.m_nRuntimeID);
					il.Emit(OpCodes.Ldloc_0);
					il.EmitCall(OpCodes.Call, this.GetType().GetMethod("EventListener"), null);
					il.Emit(OpCodes.Ret);

					// Invoke is declared on the delegate type itself, so DeclaringType is the
					// handler type the delegate needs.
					return dm.CreateDelegate(eventInvoke.DeclaringType);
				}
			}
			return null;
		}
		public static RuntimeHandleEvent GetRuntimeHandleEvent(int nRuntimeID)
		{
			RuntimeHandleEvent pRuntimeHandleEvent = null;
			if (ms_spRuntimeHandleEvents.ContainsKey(nRuntimeID))
				pRuntimeHandleEvent = ms_spRuntimeHandleEvents[nRuntimeID];
			return pRuntimeHandleEvent;
		}
		public static void EventListener(int nRuntimeID, RuntimeHandleParamsEvent spEventParams)
		{
			RuntimeHandleEvent pRuntimeHandleEvent = GetRuntimeHandleEvent(nRuntimeID);
			if (pRuntimeHandleEvent != null)
				pRuntimeHandleEvent.onInvoke(spEventParams);
		}

		/// <summary>
		/// Each firing gets a fresh ObjectTemplate whose variables are the arguments; Body is
		/// applied to the object the handler was attached to, not to the sender argument.
		/// </summary>
		protected virtual void onInvoke(RuntimeHandleParamsEvent spEventParams)
		{
			ObjectTemplate pObjectTemplate = new ObjectTemplate();
			if (spEventParams != null)
				foreach (KeyValuePair<string,object> spVar in spEventParams)
					pObjectTemplate.setVariable(spVar.Key, spVar.Value);
			pObjectTemplate.ApplyTemplate(this.m_spObject, this.Body);
		}
	}

	/// <summary>
	/// Handlers of one object, keyed by the name as written in the template: correctEvent keeps
	/// ev.Name, so "Click" matched to the event "ClickEvent" stays under "Click".
	/// </summary>
	internal class HandleEvents : Dictionary<String, RuntimeHandleEvent>
	{
		protected object m_spObject = null;

		internal HandleEvents(object pObject)
		{
			m_spObject = pObject;
		}

		internal bool Dettach()
		{
			DetachEventsAll();
			return false;
		}

		/// <summary>
		/// A null ev or an already attached name returns false and keeps the existing handler.
		/// </summary>
		internal virtual bool AttachEvent(ref HandleEvent ev)
		{
			if (ev != null)
			{
				string szName = ev.Name;
				if (!ContainsKey(szName))
				{
					RuntimeHandleEvent pRuntimeHandleEvent = new RuntimeHandleEvent(ref ev);
					if (pRuntimeHandleEvent != null)
					{
						pRuntimeHandleEvent.Attach(m_spObject);
						Add(szName, pRuntimeHandleEvent);
						return true;
					}
				}
			}
			return false;
		}

		internal virtual bool DettachEvent(ref HandleEvent ev)
		{
			if (ev != null)
			{
				string szName = ev.Name;
				if (ContainsKey(szName))
				{
					this[szName].Dettach(m_spObject);
					Remove(ev.Name);
				}
			}
			return false;
		}

		internal virtual void DetachEventsAll()
		{
			foreach (KeyValuePair<string, RuntimeHandleEvent> spVar in this)
				spVar.Value.Dettach(m_spObject);
			// Cleared only after the loop, because changing a Dictionary while enumerating it
			// throws.
			Clear();
		}
	}

	internal class ObjectEventTemplate : ObjectTemplate, System.IDisposable
	{
		internal HandleEvents m_spHandleEvents = null;

		#region IDisposable Members

		public void Dispose()
		{
			DettachTemplate();
		}

		#endregion

		#region "EHandleTemplate Entities"

		private class EHandleTemplateBase
		{
			public String Name = "";
			public List<String> Parameters = new List<String>();
			public String Body = "";
		}

		/// <summary>
		/// Start and End are character offsets of the block in the template text; Completed is set
		/// once its body arrives.
		/// </summary>
		private class EHandleTemplate : EHandleTemplateBase
		{
			public int Start = 0;
			public int End = 0;
			public bool Completed = false;

			public virtual void CopyTo(ref EHandleTemplateBase e)
			{
				e.Name = this.Name;
				e.Parameters.Clear();
				e.Parameters.AddRange(this.Parameters);
				e.Body = this.Body;
			}
		}

		/// <summary>
		/// Keyed by handler name; two blocks with the same name make Add in ParseTemplateEvents
		/// throw.
		/// </summary>
		private class mapTemplateEvents : Dictionary<String, EHandleTemplateBase>
		{
			public virtual bool empty()
			{
				return this.Count == 0;
			}
		}

		#endregion

		public virtual void AttachTemplate(object pObject, object vtTemplate)
		{
			AttachTemplate(pObject, VARIANTToTemplate(vtTemplate));
		}

		/// <summary>
		/// Null and non-byte arrays give "". A byte array maps each byte to one char, so {0x68,
		/// 0x69} becomes "hi". Any other value is converted by ToString, and if that names an
		/// existing file, the file's text is used instead.
		/// </summary>
		public static String VARIANTToTemplate(object vtTemplate)
		{
			String szObjectTemplate = "";
			if (vtTemplate != null)
			{
				if (vtTemplate.GetType().IsArray)
				{
					Array arTemplate = vtTemplate as Array;
					if (arTemplate != null && vtTemplate.GetType().GetElementType() == typeof(System.Byte))
					{
						StringBuilder szBuilder = new StringBuilder();
						foreach (byte c in arTemplate)
							szBuilder.Append(System.Convert.ToChar(c));
						szObjectTemplate = szBuilder.ToString();
					}
				}
				else
				{
					szObjectTemplate = vtTemplate.ToString();
					String szTemplateFromFile = "";
					if (LoadTextFile(szObjectTemplate, ref szTemplateFromFile))
						szObjectTemplate = szTemplateFromFile;
				}
			}
			return szObjectTemplate;
		}

		/// <summary>
		/// True only if the file exists and was read; otherwise pContent is unchanged.
		/// </summary>
		internal static bool LoadTextFile(String szFileName, ref String pContent)
		{
			if (System.IO.File.Exists(szFileName))
			{
				try
				{
					pContent = System.IO.File.ReadAllText(szFileName);
					return true;
				}
				catch (Exception)
				{
					// no message
				}
			}
			return false;
		}

		public virtual void AttachTemplate(object pObject, String szTemplate)
		{
			// Detaching first makes each call replace the previous attach; a null object or
			// template leaves the object detached.
			DettachTemplate();
			if ((pObject != null) && (szTemplate != null))
			{
				mapTemplateEvents tEvents = new mapTemplateEvents();
				String szFilteredTemplate = this.ParseTemplateEvents(szTemplate, ref tEvents);
				
				if (!tEvents.empty())
				{
					// collect events from object
					mapHandleEvents pObjectEvents = new mapHandleEvents();
					CollectEvents(pObject, ref pObjectEvents);
					///////////////////////////////////////////////////////////
					// attach events handlers
					foreach (KeyValuePair<string, EHandleTemplateBase> spEvent in tEvents)
					{
						HandleEvent ev = new HandleEvent();
						if (ev != null)
						{
							ev.Name = spEvent.Value.Name;
							ev.Parameters = spEvent.Value.Parameters;
							ev.Body	= spEvent.Value.Body;
							// Blocks with no matching event are skipped silently.
							if (correctEvent(ref ev, ref pObjectEvents)) // rename event
								attachEvent(pObject, ref ev);
						}
					}
					///////////////////////////////////////////////////////////
					szTemplate = szFilteredTemplate;
				}
				// set the rest of the variables
				ApplyTemplate(pObject, szTemplate);
			}
		}

		/// <summary>
		/// Called per line by parseTemplate. A line that starts with "handle" in any case, is
		/// longer than that word and has a next character that ObjectTemplateBody.IsEmpty accepts
		/// opens an incomplete entry at the line's start. For example, "handle Click(sender)"
		/// passes "Click(sender)" to parseName. Other lines return null.
		/// </summary>
		protected virtual object onHandleLine(String szLine, ObjectTemplate pTemplate, ref List<object> pResults)
		{
			if (szLine != null && szLine.Length > 0)
			{
				// drop the last element if it was not completed
				if (pResults != null && pResults.Count > 0)
				{
					EHandleTemplate e = pResults[pResults.Count - 1] as EHandleTemplate;
					if (e != null && !e.Completed)
						pResults.RemoveAt(pResults.Count - 1);
				}

				// The length check keeps szLine[nLeft] in range when the line is a bare "handle".
				if (szLine.Length > "handle".Length && szLine.ToLower().StartsWith("handle"))
				{
					int nLeft = "handle".Length;
					if (ObjectTemplateBody.IsEmpty(szLine[nLeft]))
					{
						String szNameParams = szLine.Substring(nLeft).Trim();
						EHandleTemplate e = new EHandleTemplate();
						if (e != null)
						{
							e.Completed = false;
							ObjectTemplate.parseName(szNameParams, ref e.Name, ref e.Parameters);

							e.Start = GetLineStart(pTemplate);
							e.End = e.Start;
						}
						return e;
					}
				}
			}
			return null;
		}
		/// <summary>
		/// Completes the last open entry with the body text that follows its handle line and with
		/// that text's end offset.
		/// </summary>
		protected virtual object onHandleTemplate(String szTemplate, ObjectTemplate pTemplate, ref List<object> pResults)
		{
			if (szTemplate != null && szTemplate.Length > 0 && pResults != null && pResults.Count > 0)
			{
				EHandleTemplate e = pResults[pResults.Count - 1] as EHandleTemplate;
				if (e != null && !e.Completed)
				{
					e.Completed = true;
					e.Body = szTemplate;
					e.End = GetLineEnd(pTemplate);
				}
			}
			return null;
		}

		private static int GetLineStart(ObjectTemplate Template)
		{
			return Template.m_strTemplate.GetLineStart();
		}

		private static int GetLineEnd(ObjectTemplate Template)
		{
			return Template.m_strTemplate.GetLineEnd();
		}

		/// <summary>
		/// Cuts collected blocks out in text order, shifting later offsets by what was already
		/// removed. Blocks at [10,30) and [50,60) remove 20 chars at 10, then 10 chars at 50-20=30.
		/// An entry that never got a body has End equal to Start, erases nothing and is still
		/// recorded.
		/// </summary>
		private String ParseTemplateEvents(String szTemplate, ref mapTemplateEvents pTemplateEvents)
		{
			String szFilteredTemplate = "";

			if (pTemplateEvents != null) pTemplateEvents.Clear();

			if (szTemplate != null)
			{
				szFilteredTemplate = szTemplate;
				List<object> results = new List<object>();
				parseTemplate(szTemplate, onHandleLine, onHandleTemplate, ref results);

				int nEraseCount = 0;
				// erase element collected
				foreach (object e in results)
				{
					EHandleTemplate eh = e as EHandleTemplate;
					if (eh != null)
					{
						int nEraseLen = eh.End - eh.Start;

						szFilteredTemplate = szFilteredTemplate.Remove(eh.Start - nEraseCount, nEraseLen);
						nEraseCount += nEraseLen;

						if (pTemplateEvents != null)
						{
							EHandleTemplateBase ehc = new EHandleTemplateBase();
							eh.CopyTo(ref ehc);

							pTemplateEvents.Add(ehc.Name, ehc);
						}
					}
				}
			}
			return szFilteredTemplate;
		}

		/// <summary>
		/// Unsubscribes all handlers, then resets the inherited template state.
		/// </summary>
		public virtual void DettachTemplate()
		{
			// remove events
			if (m_spHandleEvents != null)
			{
				m_spHandleEvents.Dettach();
				m_spHandleEvents = null;
			}
			this.innerValue = null;
			this.m_spObject = null;
			this.m_spOriginalObject = null;
			this.m_spObjectLine = null;
			this.m_rgVariables.clear();
		}
		///////////////////////////////////////////////////////////////////////////////
		private static void CollectEvents(object pObject, ref mapHandleEvents mapEvents)
		{
			if (mapEvents != null)
			{
				mapEvents.Clear();
				if (pObject != null)
				{
					Type pObjectType = pObject.GetType();
					EventInfo[] events = pObjectType.GetEvents();

					foreach (EventInfo evt in events)
					{
						// Every event with a handler type is collected, whether that type is
						// nested or top-level.
						if (evt.EventHandlerType != null)
						{
							HandleEvent hd = new HandleEvent();
							if (hd != null)
							{
								hd.Name = evt.Name;
								hd.EventInfo = evt;
								mapEvents.Add(evt.Name, hd);
							}
						}
					}
				}
			}
		}

		/// <summary>
		/// Tries the name, then the name plus "Event", so "Click" finds "ClickEvent" only when no
		/// "Click" exists; only EventInfo is set.
		/// </summary>
		private static bool correctEvent(ref HandleEvent ev, ref mapHandleEvents mapObjectEvents)
		{
			if (mapObjectEvents != null)
			{
				string szEvent = ev.Name;
				bool boFound = mapObjectEvents.ContainsKey(szEvent);
				if (!boFound)
				{
					szEvent += "Event";
					boFound = mapObjectEvents.ContainsKey(szEvent);
				}

				if (boFound)
				{
					ev.EventInfo = mapObjectEvents[szEvent].EventInfo;
					return true;
				}
			}
			return false;
		}

		/// <summary>
		/// Lazily creates the collection bound to pObject; the detach at the start of
		/// AttachTemplate resets it for each template.
		/// </summary>
		internal virtual bool attachEvent(object pObject, ref HandleEvent ev)
		{
			if (m_spHandleEvents == null)
				m_spHandleEvents = new HandleEvents(pObject);
			if (m_spHandleEvents != null)
				return m_spHandleEvents.AttachEvent(ref ev);

			return false;
		}
		///////////////////////////////////////////////////////////////////////////////
	}
}
