/*
 * Binds template-defined handler bodies to .NET events of an object at run time. For each event a
 * DynamicMethod is emitted whose signature matches the delegate's Invoke. When the event fires,
 * that method packs every argument into a RuntimeHandleParamsEvent keyed by parameter name and
 * calls the static EventListener with the instance's numeric id. EventListener finds the instance
 * in a static registry that Attach fills and Dettach empties, and onInvoke turns the arguments
 * into template variables and applies Body to the object holding the event. HandleEvents keeps one
 * such instance per event name for a single object.
 */
using System;
using System.Collections.Generic;
using System.Reflection;
using System.Reflection.Emit;
using NETHostVarEnum = System.Runtime.InteropServices.VarEnum;

namespace ex
{

  /// <summary>
  /// Describes one handler: the target event, its name, its parameter names and the template text
  /// to run.
  /// </summary>
  internal class HandleEvent
  {
    public EventInfo EventInfo;
    public String Name = "";
    public List<String> Parameters = new List<string>(); // parametri la funcsia evenimentului
    public String Body = "";
  };
  internal class mapHandleEvents : Dictionary<String, HandleEvent>
  {
    public virtual bool empty()
    {
      return (Count == 0);
    }
  };
  /// <summary>
  /// Handle a runtime event from NET, DynamicMethod
  /// </summary>
  internal class RuntimeHandleEvent : HandleEvent
  {

    protected Delegate m_pEventDelegate;
    protected object m_spObject; // object that holds the event

    protected int m_nRuntimeID;
    /// <summary>
    /// Shared id counter, pre-incremented in the constructor, so the first instance gets 2, the
    /// next 3, and so on.
    /// </summary>
    protected static int ms_nRuntimeID = 1;

    /// <summary>
    /// Maps ids to instances; the emitted method carries only the integer id, so EventListener
    /// needs this registry to reach the instance.
    /// </summary>
    static Dictionary<int, RuntimeHandleEvent> ms_spRuntimeHandleEvents = new Dictionary<int, RuntimeHandleEvent>();

    /// <summary>
    /// Copies the parameter names into this instance's own list, so later changes to ev.Parameters
    /// do not affect it.
    /// </summary>
    internal RuntimeHandleEvent(ref HandleEvent ev)
    {
      m_nRuntimeID = ++ms_nRuntimeID;
      this.m_spObject = null;
      this.Name = ev.Name;
      this.Parameters.AddRange(ev.Parameters);
      this.Body = ev.Body;
      this.EventInfo = ev.EventInfo;
    }

    /// <summary>
    /// The handler is built from the Invoke signature of the event's delegate type; the instance is
    /// registered under its id whether or not a delegate could be built.
    /// </summary>
    internal void Attach(object pObject)
    {
      MethodInfo method = EventInfo.EventHandlerType.GetMethod("Invoke");

      if (method != null)
      {
        m_pEventDelegate = CreateDynEvent(method);
        if (m_pEventDelegate != null)
        {
          m_spObject = pObject;
          EventInfo.AddEventHandler(pObject, m_pEventDelegate);
        }
      }
      ms_spRuntimeHandleEvents.Add(m_nRuntimeID, this);
    }
    /// <summary>
    /// RemoveEventHandler needs the same delegate that Attach subscribed; removing the id
    /// afterwards means EventListener no longer finds this instance.
    /// </summary>
    internal void Dettach(object pObject)
    {
      if (m_pEventDelegate != null)
      {
        EventInfo.RemoveEventHandler(pObject, m_pEventDelegate);
        m_pEventDelegate = null;
        m_spObject = null;
      }
      ms_spRuntimeHandleEvents.Remove(m_nRuntimeID);
    }
    /// <summary>
    /// Emits a static method owned by this type with the same return and parameter types as Invoke,
    /// then wraps it in a delegate of the event's handler type.
    /// </summary>
    public virtual Delegate CreateDynEvent(MethodInfo eventInvoke)
    {
      if (eventInvoke != null)
      {
        // Defines method parameters
        ParameterInfo[] eventParameters = eventInvoke.GetParameters();
        // Defines method parameter types
        List<Type> paramTypes = new List<Type>();
        foreach (ParameterInfo eventParameter in eventParameters)
          paramTypes.Add(eventParameter.ParameterType);
        
        // Defines a DynamicMethod
        DynamicMethod runtimeMethod = new DynamicMethod(Name + "DynHandler", eventInvoke.ReturnType, paramTypes.ToArray(), this.GetType());
        
        if (runtimeMethod != null)
        {
          ILGenerator ilgen = runtimeMethod.GetILGenerator();
          ilgen.DeclareLocal(typeof(RuntimeHandleParamsEvent));
          ilgen.DeclareLocal(typeof(Object));
          ilgen.Emit(OpCodes.Newobj, typeof(RuntimeHandleParamsEvent).GetConstructor(System.Type.EmptyTypes));
          ilgen.Emit(OpCodes.Stloc_0);
          // Populate parameter containers
          for (int i = 0; i < paramTypes.Count; i++)
          {
            Type t = paramTypes[i];
            // For each argument the stack is built as dictionary, parameter name, argument value,
            // matching Add(string, object).
            ilgen.Emit(OpCodes.Ldarg_S, i);
            ilgen.Emit(OpCodes.Stloc_1);
            ilgen.Emit(OpCodes.Ldloc_0);
            ilgen.Emit(OpCodes.Ldstr, eventParameters[i].Name);
            ilgen.Emit(OpCodes.Ldloc_1);
            // A by-ref argument is dereferenced first, and the element type's VarEnum code picks
            // the load; e.g. a ref int maps to VT_I4, loads with Ldind_I4 and is boxed as int,
            // while a reference element uses Ldind_Ref and is not boxed.
            if (t.IsByRef)
            {
              bool bBoxVT = true;
              Type tb = t.GetElementType();
              switch (ObjectTemplate.FromType(tb))
              {
                case NETHostVarEnum.VT_BOOL:
                case NETHostVarEnum.VT_I1: ilgen.Emit(OpCodes.Ldind_I1); break;
                case NETHostVarEnum.VT_UI1: ilgen.Emit(OpCodes.Ldind_U1); break;
                case NETHostVarEnum.VT_I2: ilgen.Emit(OpCodes.Ldind_I2); break;
                case NETHostVarEnum.VT_UI2: ilgen.Emit(OpCodes.Ldind_U2); break;
                case NETHostVarEnum.VT_I4: ilgen.Emit(OpCodes.Ldind_I4); break;
                case NETHostVarEnum.VT_UI4: ilgen.Emit(OpCodes.Ldind_U4); break;
                case NETHostVarEnum.VT_I8:
                case NETHostVarEnum.VT_UI8: ilgen.Emit(OpCodes.Ldind_I8); break;
                case NETHostVarEnum.VT_INT:
                case NETHostVarEnum.VT_UINT: ilgen.Emit(OpCodes.Ldind_I); break;
                case NETHostVarEnum.VT_R4: ilgen.Emit(OpCodes.Ldind_R4); break;
                case NETHostVarEnum.VT_R8: ilgen.Emit(OpCodes.Ldind_R8); break;
                default:
                  if (tb.IsValueType) // Value Type
                  {
                    ilgen.Emit(OpCodes.Ldobj, tb);
                  }
                  else // Reference type
                  {
                    ilgen.Emit(OpCodes.Ldind_Ref);
                    bBoxVT = false;
                  }
                  break;
              }
              if(bBoxVT)
              ilgen.Emit(OpCodes.Box, tb);
            }
            else if (t.IsValueType || t.IsGenericParameter)
            {
              ilgen.Emit(OpCodes.Box, t);
            }
            ilgen.Emit(OpCodes.Callvirt, typeof(RuntimeHandleParamsEvent).GetMethod("Add"));
          }
          // The id is baked into the IL as a constant, then the dictionary follows, matching
          // EventListener(int, RuntimeHandleParamsEvent).
          ilgen.Emit(OpCodes.Ldc_I4, m_nRuntimeID);
          ilgen.Emit(OpCodes.Ldloc_0);
          
          // EventListener is found by name, so renaming it breaks this lookup.
          ilgen.EmitCall(OpCodes.Call, this.GetType().GetMethod("EventListener"), null);

          ilgen.Emit(OpCodes.Ret);

          return runtimeMethod.CreateDelegate(eventInvoke.DeclaringType);
        }
      }
      return null;
    }

    /// <summary>
    /// Returns the runtime event registered with the specified identifier
    /// </summary>
    public static RuntimeHandleEvent GetRuntimeHandleEvent(int nRuntimeID)
    {
      RuntimeHandleEvent pRuntimeHandleEvent = null;
      if (ms_spRuntimeHandleEvents.ContainsKey(nRuntimeID))
      {
        pRuntimeHandleEvent = ms_spRuntimeHandleEvents[nRuntimeID];
      }
      return pRuntimeHandleEvent;
    }
    /// <summary>
    /// This is the method called when an event invocation occurs
    /// </summary>
    public static void EventListener(int nRuntimeID, RuntimeHandleParamsEvent spEventParams)
    {
      // An id already removed by Dettach yields null, and the call then does nothing.
      RuntimeHandleEvent pRuntimeHandleEvent = GetRuntimeHandleEvent(nRuntimeID);
      if (pRuntimeHandleEvent != null)
      {
        pRuntimeHandleEvent.onInvoke(spEventParams);
      }
    }
    protected virtual void onInvoke(RuntimeHandleParamsEvent spEventParams)
    {
      ObjectTemplate Template = new ObjectTemplate();
      if (spEventParams != null)
      {
        foreach (var pair in spEventParams)
        {
          Template.setVariable(pair.Key, pair.Value);
        }
      }
      Template.ApplyTemplate(m_spObject, Body);
    }
    public class RuntimeHandleParamsEvent : Dictionary<string, object>
    {
      /// <summary>
      /// Writes one key = value line per entry, ending in \r\n, and prints null values as null;
      /// e.g. an entry sender with a null value gives sender = null.
      /// </summary>
      public override string ToString()
      {
        string str = "";
        foreach (var pair in this)
        {
          str += pair.Key + " = ";
          object obj = pair.Value;
          if (obj != null)
          {
            str += obj.ToString();
          }
          else
          {
            str += "null";
          }
          str += "\r\n";
        }
        return str;
      }
    }

  };
  /// <summary>
  /// Handlers for one object, keyed by event name; each is attached to and detached from the object
  /// given to the constructor.
  /// </summary>
  internal class HandleEvents : Dictionary<string, RuntimeHandleEvent>
  {
    protected object m_spObject;

    internal HandleEvents(object pObject)
    {
      m_spObject = pObject;
    }
    internal bool Dettach()
    {
      DetachEventsAll();
      return false;
    }
    internal virtual bool AttachEvent(ref HandleEvent ev)
    {
      if (ev != null)
      {
        String szName = ev.Name;
        // A name that is already present is not attached again, and the call returns false.
        if (!ContainsKey(szName))
        {
          RuntimeHandleEvent runtimeEvent = new RuntimeHandleEvent(ref ev);
          if (runtimeEvent != null)
          {
            runtimeEvent.Attach(m_spObject);
            Add(szName, runtimeEvent);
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
        String szName = ev.Name;
        if (ContainsKey(szName))
        {
          // Detaches before removing the entry, because the entry holds the delegate that
          // unsubscription needs.
          this[szName].Dettach(m_spObject);
          Remove(ev.Name);
        }
      }
      return false;
    }
    internal virtual void DetachEventsAll()
    {
      foreach (var pair in this)
      {
        pair.Value.Dettach(m_spObject);
      }
      // Clear runs after the loop because changing a dictionary while enumerating it throws.
      Clear();
    }
  };
}
