/*
 * Turns the regional button's dispatch events into .NET delegate calls. IWMPRegionalButtonEvents
 * is the source interface that a connection point calls. IWMPRegionalButtonEvents_SinkHelper
 * implements it and passes each call on to the parameterless delegate field for that method; while
 * the field is null, the call does nothing. IWMPRegionalButtonEvents_Event uses ComEventInterface
 * to pair the source interface with IWMPRegionalButtonEvents_EventProvider. The provider holds the
 * connection point and the list of advised helpers, and its Finalize locks the instance, unadvises
 * each helper by its stored cookie and drops the connection point.
 */
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace WMPLib
{
  /// <summary>
  /// Dispatch-only source interface of the regional button. Nothing here fixes parameters, so its
  /// events take none, like the button control's onclick.
  /// </summary>
  [ComImport, Guid("50FC8D31-67AC-11D3-BD4C-00C04F6EA5AE"), TypeLibType((short) 0x1000), InterfaceType((short) 2)]
  public interface IWMPRegionalButtonEvents
  {
    /// <summary>
    /// With PreserveSig the signature is used as declared, so no HRESULT from a call through this
    /// interface is turned into an exception.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void onblur();
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void onfocus();
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void onclick();
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void ondblclick();
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void onmousedown();
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void onmouseup();
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void onmousemove();
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void onmouseover();
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void onmouseout();
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void onkeypress();
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void onkeydown();
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void onkeyup();
  }

  /// <summary>
  /// There is one delegate type per source method, each without parameters to match it, and
  /// ComVisible(false) hides these delegates from COM.
  /// </summary>
  [ComVisible(false)]
  public delegate void IWMPRegionalButtonEvents_onblurEventHandler();

  [ComVisible(false)]
  public delegate void IWMPRegionalButtonEvents_onfocusEventHandler();

  [ComVisible(false)]
  public delegate void IWMPRegionalButtonEvents_onclickEventHandler();

  [ComVisible(false)]
  public delegate void IWMPRegionalButtonEvents_ondblclickEventHandler();

  [ComVisible(false)]
  public delegate void IWMPRegionalButtonEvents_onmousedownEventHandler();

  [ComVisible(false)]
  public delegate void IWMPRegionalButtonEvents_onmouseupEventHandler();

  [ComVisible(false)]
  public delegate void IWMPRegionalButtonEvents_onmousemoveEventHandler();

  [ComVisible(false)]
  public delegate void IWMPRegionalButtonEvents_onmouseoverEventHandler();

  [ComVisible(false)]
  public delegate void IWMPRegionalButtonEvents_onmouseoutEventHandler();

  [ComVisible(false)]
  public delegate void IWMPRegionalButtonEvents_onkeypressEventHandler();

  [ComVisible(false)]
  public delegate void IWMPRegionalButtonEvents_onkeydownEventHandler();

  [ComVisible(false)]
  public delegate void IWMPRegionalButtonEvents_onkeyupEventHandler();

  /// <summary>
  /// It declares no events. Callers read its attribute, as the example does with
  /// GetCustomAttribute, to learn which provider type to create for which source interface.
  /// </summary>
  [ComEventInterface(typeof(IWMPRegionalButtonEvents), typeof(IWMPRegionalButtonEvents_EventProvider)), ComVisible(false)]
  public interface IWMPRegionalButtonEvents_Event
  {
  }

  /// <summary>
  /// An instance of this class is what gets advised on the connection point, so incoming source
  /// calls land here. ClassInterface(None) means COM sees only the interfaces it implements, which
  /// here is IWMPRegionalButtonEvents.
  /// </summary>
  [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
  public sealed class IWMPRegionalButtonEvents_SinkHelper : IWMPRegionalButtonEvents
  {
    /// <summary>
    /// Cookie for this helper's advise. Finalize passes it to Unadvise, and it is 0 before any
    /// advise.
    /// </summary>
    public int m_dwCookie;
    /// <summary>
    /// Each field holds the handler chain for one source method. A null field means no handler, and
    /// the matching method then returns without doing anything.
    /// </summary>
    public IWMPRegionalButtonEvents_onblurEventHandler m_onblurDelegate;
    public IWMPRegionalButtonEvents_onfocusEventHandler m_onfocusDelegate;
    public IWMPRegionalButtonEvents_onclickEventHandler m_onclickDelegate;
    public IWMPRegionalButtonEvents_ondblclickEventHandler m_ondblclickDelegate;
    public IWMPRegionalButtonEvents_onmousedownEventHandler m_onmousedownDelegate;
    public IWMPRegionalButtonEvents_onmouseupEventHandler m_onmouseupDelegate;
    public IWMPRegionalButtonEvents_onmousemoveEventHandler m_onmousemoveDelegate;
    public IWMPRegionalButtonEvents_onmouseoverEventHandler m_onmouseoverDelegate;
    public IWMPRegionalButtonEvents_onmouseoutEventHandler m_onmouseoutDelegate;
    public IWMPRegionalButtonEvents_onkeypressEventHandler m_onkeypressDelegate;
    public IWMPRegionalButtonEvents_onkeydownEventHandler m_onkeydownDelegate;
    public IWMPRegionalButtonEvents_onkeyupEventHandler m_onkeyupDelegate;

    /// <summary>
    /// The null check turns a source call for an event with no handler into a no-op instead of a
    /// NullReferenceException.
    /// </summary>
    public void onblur()
    {
      if (this.m_onblurDelegate != null)
      {
        this.m_onblurDelegate();
      }
    }

    public void onfocus()
    {
      if (this.m_onfocusDelegate != null)
      {
        this.m_onfocusDelegate();
      }
    }

    /// <summary>
    /// Same pattern as onblur: it forwards with no arguments because the source passes none.
    /// </summary>
    public void onclick()
    {
      if (this.m_onclickDelegate != null)
      {
        this.m_onclickDelegate();
      }
    }

    public void ondblclick()
    {
      if (this.m_ondblclickDelegate != null)
      {
        this.m_ondblclickDelegate();
      }
    }

    public void onmousedown()
    {
      if (this.m_onmousedownDelegate != null)
      {
        this.m_onmousedownDelegate();
      }
    }

    public void onmouseup()
    {
      if (this.m_onmouseupDelegate != null)
      {
        this.m_onmouseupDelegate();
      }
    }

    public void onmousemove()
    {
      if (this.m_onmousemoveDelegate != null)
      {
        this.m_onmousemoveDelegate();
      }
    }

    public void onmouseover()
    {
      if (this.m_onmouseoverDelegate != null)
      {
        this.m_onmouseoverDelegate();
      }
    }

    public void onmouseout()
    {
      if (this.m_onmouseoutDelegate != null)
      {
        this.m_onmouseoutDelegate();
      }
    }

    public void onkeypress()
    {
      if (this.m_onkeypressDelegate != null)
      {
        this.m_onkeypressDelegate();
      }
    }

    public void onkeydown()
    {
      if (this.m_onkeydownDelegate != null)
      {
        this.m_onkeydownDelegate();
      }
    }

    public void onkeyup()
    {
      if (this.m_onkeyupDelegate != null)
      {
        this.m_onkeyupDelegate();
      }
    }

    /// <summary>
    /// Internal, so only this assembly can create a helper. Each assignment repeats the field's
    /// default, so a new helper starts with cookie 0 and no handlers.
    /// </summary>
    internal IWMPRegionalButtonEvents_SinkHelper()
    {
      this.m_dwCookie = 0;
      this.m_onblurDelegate = null;
      this.m_onfocusDelegate = null;
      this.m_onclickDelegate = null;
      this.m_ondblclickDelegate = null;
      this.m_onmousedownDelegate = null;
      this.m_onmouseupDelegate = null;
      this.m_onmousemoveDelegate = null;
      this.m_onmouseoverDelegate = null;
      this.m_onmouseoutDelegate = null;
      this.m_onkeypressDelegate = null;
      this.m_onkeydownDelegate = null;
      this.m_onkeyupDelegate = null;
    }
  }

  internal sealed partial class IWMPRegionalButtonEvents_EventProvider
  {
    /// <summary>
    /// Container from which the connection point is obtained. Finalize does not clear it.
    /// </summary>
    private IConnectionPointContainer m_ConnectionPointContainer;
    /// <summary>
    /// Connection point on which the helpers are advised. Finalize does nothing while it is null.
    /// </summary>
    private IConnectionPoint m_ConnectionPoint;
    /// <summary>
    /// Helpers advised on the connection point, each carrying its own cookie. Finalize walks the
    /// list and then sets it to null.
    /// </summary>
    private ArrayList m_aEventSinkHelpers;

    /// <summary>
    /// Dispose runs this: every sink still advised is unadvised by its cookie and the connection
    /// point is released, so both fields are null again as after the last remove. It is a plain
    /// method, not a destructor, so the collector never calls it.
    /// </summary>
    private void Finalize()
    {
      // Locks on the provider instance itself, so other code that locks the same instance waits
      // until the sinks are unadvised.
      lock (this)
      {
        if (this.m_ConnectionPoint != null)
        {
          foreach (IWMPRegionalButtonEvents_SinkHelper sinkHelper in this.m_aEventSinkHelpers)
          {
            // The cookie tells the connection point which advised sink to drop.
            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
          }
          // Marshal.ReleaseComObject throws ArgumentException for an object that is not a COM
          // object, as the example's catch shows. In that case the two assignments below do not
          // run.
          Marshal.ReleaseComObject(this.m_ConnectionPoint);
          this.m_ConnectionPoint = null;
          this.m_aEventSinkHelpers = null;
        }
      }
    }
  }
}
