/*
 * Exposes a COM tray-icon control, its popup menu and a creatable companion object to .NET as
 * interop classes and interfaces, and turns the control's COM events into .NET events. Calls on
 * the coclass classes are extern, and the runtime dispatches each one to the COM object by its
 * DispId. Subscribing to an event on the control goes through __NotifyIconCtrl_Event to
 * __NotifyIconCtrl_EventProvider. On the first subscription the provider finds the connection
 * point, then builds one sink per handler, advises it and lists it. Each sink receives the
 * control's outgoing calls and forwards only the event whose delegate it holds.
 */
namespace NotifyIcon
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    /// <summary>
    /// Values start at 1, so the enum's default value of 0 matches none of the named members.
    /// </summary>
    [Guid("41DB5A7F-1BFE-41F1-93B6-7E508572226A")]
    public enum CpmMenuTypes
    {
        cpmItem=1,
        cpmMenu=2,
        cpmSubMenu=3
    }

    /// <summary>
    /// Instances created by the event provider have exactly one delegate field set by its hook, so
    /// every other method on such a sink does nothing when the control raises that event.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __NotifyIconCtrl_SinkHelper : __NotifyIconCtrl
    {
        public __NotifyIconCtrl_MouseMoveEventHandler m_MouseMoveDelegate;
        public __NotifyIconCtrl_MouseDownEventHandler m_MouseDownDelegate;
        public __NotifyIconCtrl_MouseUpEventHandler m_MouseUpDelegate;
        public __NotifyIconCtrl_DblClickEventHandler m_DblClickDelegate;
        public __NotifyIconCtrl_ContextMenuEventHandler m_ContextMenuDelegate;
        public __NotifyIconCtrl_ClickEventHandler m_ClickDelegate;
        /// <summary>
        /// Cookie returned by IConnectionPoint.Advise; it is the only value the provider passes to
        /// Unadvise to disconnect this sink. It stays 0 until Advise assigns it.
        /// </summary>
        public int m_dwCookie;

        public void MouseMove()
        {
            if (this.m_MouseMoveDelegate != null)
            {
                this.m_MouseMoveDelegate();
            }
        }

        /// <summary>
        /// The short is handed on by reference, so a handler that writes to it changes the argument
        /// this method received; MouseUp, DblClick and Click do the same.
        /// </summary>
        public void MouseDown(ref short a)
        {
            if (this.m_MouseDownDelegate != null)
            {
                this.m_MouseDownDelegate(ref a);
            }
        }

        public void MouseUp(ref short a)
        {
            if (this.m_MouseUpDelegate != null)
            {
                this.m_MouseUpDelegate(ref a);
            }
        }

        public void DblClick(ref short a)
        {
            if (this.m_DblClickDelegate != null)
            {
                this.m_DblClickDelegate(ref a);
            }
        }

        public void ContextMenu()
        {
            if (this.m_ContextMenuDelegate != null)
            {
                this.m_ContextMenuDelegate();
            }
        }

        public void Click(ref short a)
        {
            if (this.m_ClickDelegate != null)
            {
                this.m_ClickDelegate(ref a);
            }
        }

        /// <summary>
        /// Being internal, this constructor can only be called from this assembly. It starts every
        /// delegate cleared and the cookie at 0.
        /// </summary>
        internal __NotifyIconCtrl_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_MouseMoveDelegate = null;
            this.m_MouseDownDelegate = null;
            this.m_MouseUpDelegate = null;
            this.m_DblClickDelegate = null;
            this.m_ContextMenuDelegate = null;
            this.m_ClickDelegate = null;
        }
    }

    /// <summary>
    /// Every member is an extern InternalCall, and the runtime routes the call to the COM object by
    /// the DispId shown. A get_/set_ pair with the same DispId is one COM property, split into its
    /// get and put.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("788D6EC3-2AA7-458B-8960-C710A7370E10")]
    public class CtrlPopupMenuClass : CtrlPopupMenu, _CtrlPopupMenu, IEnumerable
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030008)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern stdole.StdPicture get_Picture();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030008)]
        public virtual extern void set_Picture([In, Out, MarshalAs(UnmanagedType.Interface)] ref stdole.StdPicture p0);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000a)]
        public virtual extern int Count();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000b)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern CtrlPopupMenu Search([In, MarshalAs(UnmanagedType.Struct)] object vntIndexKey);
        /// <summary>
        /// DispId -4 is the standard COM new-enumerator id. The custom marshaler wraps the returned
        /// COM enumerator as an IEnumerator, which lets foreach walk the menu.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000d)]
        public virtual extern void SetCtrlState();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000e)]
        public virtual extern void GetCtrlState();
        /// <summary>
        /// Only TextStr is required by COM; the picture and key are marked optional. The picture is
        /// passed by reference, in and out.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000f)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern CtrlPopupMenu Add([In, MarshalAs(UnmanagedType.BStr)] string TextStr, [In, Out, Optional, MarshalAs(UnmanagedType.Interface)] ref stdole.StdPicture vPicture, [In, Optional, MarshalAs(UnmanagedType.BStr)] string sKey);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030010)]
        public virtual extern void Remove([In, MarshalAs(UnmanagedType.Struct)] object vntIndexKey);
        /// <summary>
        /// set_Item and get_Item form the default property. As with Search and Remove, the index or
        /// key is any value passed as object and marshalled as a variant.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FUiDefault), DispId(0x68030000)]
        public virtual extern void set_Item([In, MarshalAs(UnmanagedType.Struct)] object vntIndexKey, [In, Out, MarshalAs(UnmanagedType.Interface)] ref CtrlPopupMenu p1);
        [MethodImpl(MethodImplOptions.InternalCall), TypeLibFunc(TypeLibFuncFlags.FUiDefault), DispId(0x68030000)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern CtrlPopupMenu get_Item([In, MarshalAs(UnmanagedType.Struct)] object vntIndexKey);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030011)]
        public virtual extern void Clear();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030015)]
        public virtual extern void Destroy();
    }

    [Guid("24C9DCA1-AC08-4CF1-B34B-7B0D6363AB18")]
    public enum NII
    {
        None=0,
        Info=1,
        Warning=2,
        Error=3
    }

    /// <summary>
    /// ComSourceInterfaces names __NotifyIconCtrl as the control's outgoing interface. Through
    /// __NotifyIconCtrl_Event, the extern events below are served by
    /// __NotifyIconCtrl_EventProvider.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FControl), ComSourceInterfaces("NotifyIcon.__NotifyIconCtrl\0\0"), Guid("1096E5AD-0421-4F20-88C2-C71AC3F39A51")]
    public class NotifyIconCtrlClass : NotifyIconCtrl, _NotifyIconCtrl, __NotifyIconCtrl_Event
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030005)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern CtrlPopupMenu get_PopupMenu();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030005)]
        public virtual extern void set_PopupMenu([In, Out, MarshalAs(UnmanagedType.Interface)] ref CtrlPopupMenu p0);
        /// <summary>
        /// When a COM caller omits the argument, the declared default of 30000 is supplied.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030015)]
        public virtual extern void ShowBalloon([In, Out, Optional, DefaultParameterValue(30000)] ref int umTimeout);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030002)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern stdole.StdPicture get_Icon();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030002)]
        public virtual extern void set_Icon([In, Out, MarshalAs(UnmanagedType.Interface)] ref stdole.StdPicture p0);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030001)]
        public virtual extern void set_ToolTip([In, Out, MarshalAs(UnmanagedType.BStr)] ref string p0);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030001)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_ToolTip();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030000)]
        public virtual extern void set_DisabledToolTip([In, Out, MarshalAs(UnmanagedType.BStr)] ref string p0);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030000)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_DisabledToolTip();
        /// <summary>
        /// Both coordinates are optional shorts; the call returns a CtrlPopupMenu interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030018)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern CtrlPopupMenu TrackMenu([In, Optional] short x, [In, Optional] short y);
        public virtual extern event __NotifyIconCtrl_MouseMoveEventHandler MouseMove;
        public virtual extern event __NotifyIconCtrl_MouseDownEventHandler MouseDown;
        public virtual extern event __NotifyIconCtrl_MouseUpEventHandler MouseUp;
        public virtual extern event __NotifyIconCtrl_DblClickEventHandler DblClick;
        public virtual extern event __NotifyIconCtrl_ContextMenuEventHandler ContextMenu;
        public virtual extern event __NotifyIconCtrl_ClickEventHandler Click;
    }

    /// <summary>
    /// Create and Destroy are plain methods, separate from constructing this object. The Control
    /// get/put pair shares one DispId and holds a NotifyIconCtrl.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FAppObject | TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FPreDeclId), Guid("0603F71D-0BC8-4ED2-8F91-CD79E35F8A79")]
    public class NotifyIconObjectClass : NotifyIconObject, _NotifyIconObject
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030000)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern NotifyIconCtrl get_Control();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68030000)]
        public virtual extern void set_Control([In, Out, MarshalAs(UnmanagedType.Interface)] ref NotifyIconCtrl p0);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030001)]
        public virtual extern void Create();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030002)]
        public virtual extern void Destroy();
    }

    /// <summary>
    /// CoClass lets code write new CtrlPopupMenu(), which creates a CtrlPopupMenuClass and returns
    /// it as this interface.
    /// </summary>
    [ComImport, Guid("F4942699-3994-40F3-9606-20AD9A29037A"), CoClass(typeof(CtrlPopupMenuClass))]
    public interface CtrlPopupMenu : _CtrlPopupMenu
    {
    }

    /// <summary>
    /// Through CoClass, new NotifyIconCtrl() creates a NotifyIconCtrlClass. The interface also
    /// carries the control's events through __NotifyIconCtrl_Event.
    /// </summary>
    [ComImport, Guid("5B4D7BE9-4AC9-41F2-99FF-70652F8949E5"), CoClass(typeof(NotifyIconCtrlClass))]
    public interface NotifyIconCtrl : _NotifyIconCtrl, __NotifyIconCtrl_Event
    {
    }

    /// <summary>
    /// Through CoClass, new NotifyIconObject() creates a NotifyIconObjectClass.
    /// </summary>
    [ComImport, Guid("35B2244D-16B2-4938-83A8-07AF5B2CBFA3"), CoClass(typeof(NotifyIconObjectClass))]
    public interface NotifyIconObject : _NotifyIconObject
    {
    }

    /// <summary>
    /// The control's events as .NET events; the CLR hands adding and removing handlers to the
    /// event provider named here.
    /// </summary>
    [ComVisible(false), ComEventInterface(typeof(__NotifyIconCtrl), typeof(__NotifyIconCtrl_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface __NotifyIconCtrl_Event
    {
        event __NotifyIconCtrl_MouseMoveEventHandler MouseMove;
        event __NotifyIconCtrl_MouseDownEventHandler MouseDown;
        event __NotifyIconCtrl_MouseUpEventHandler MouseUp;
        event __NotifyIconCtrl_DblClickEventHandler DblClick;
        event __NotifyIconCtrl_ContextMenuEventHandler ContextMenu;
        event __NotifyIconCtrl_ClickEventHandler Click;
    }

    /// <summary>
    /// Each handler gets its own sink, advised on the control's __NotifyIconCtrl connection point;
    /// removing the last handler unadvises it and releases the connection point.
    /// </summary>
    internal sealed class __NotifyIconCtrl_EventProvider : __NotifyIconCtrl_Event, IDisposable
    {
        /// <summary>
        /// Set in the constructor and kept for the provider's lifetime.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// This field and m_aEventSinkHelpers are null until the first Advise, and null again after
        /// Release. Both are always created and cleared together.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        private ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// The cast throws InvalidCastException if the object lacks IConnectionPointContainer. No
        /// connection is made until the first handler is added.
        /// </summary>
        public __NotifyIconCtrl_EventProvider(object pointContainer)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer)pointContainer;
        }

        /// <summary>
        /// Each call creates and advises a new sink, even for a handler that was already added.
        /// Adding the same handler twice therefore advises two sinks, the handler runs twice per
        /// event, and it takes two removes to stop it.
        /// </summary>
        private void Advise(Action<__NotifyIconCtrl_SinkHelper> hook)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    Guid iid = typeof(__NotifyIconCtrl).GUID;
                    // Finds the connection point for the __NotifyIconCtrl IID and starts an empty
                    // sink list, only when no connection is currently held.
                    this.m_ConnectionPointContainer.FindConnectionPoint(ref iid, out this.m_ConnectionPoint);
                    this.m_aEventSinkHelpers = new ArrayList();
                }
                __NotifyIconCtrl_SinkHelper sink = new __NotifyIconCtrl_SinkHelper();
                // The hook sets the sink's single delegate before Advise, so the sink is complete
                // by the time the control can call it.
                hook(sink);
                this.m_ConnectionPoint.Advise(sink, out sink.m_dwCookie);
                // The sink is listed only after Advise returns a cookie. If Advise throws, the
                // list holds only sinks that are actually advised.
                this.m_aEventSinkHelpers.Add(sink);
            }
        }

        /// <summary>
        /// held reads the same field that the matching add accessor wrote. Sinks made for other
        /// events hold null there and never match. A null handler, or no list at all, makes the
        /// call do nothing.
        /// </summary>
        private void Unadvise(Delegate handler, Func<__NotifyIconCtrl_SinkHelper, Delegate> held)
        {
            lock (this)
            {
                if (handler == null || this.m_aEventSinkHelpers == null)
                {
                    return;
                }
                foreach (__NotifyIconCtrl_SinkHelper sink in this.m_aEventSinkHelpers)
                {
                    // Delegate equality compares target and method, so a new delegate built from
                    // the same method on the same object matches the one that was added.
                    if (handler.Equals(held(sink)))
                    {
                        // Removing from the list inside foreach works only because the method
                        // returns right after. Continuing the loop would throw, because the list
                        // was changed during enumeration.
                        this.m_aEventSinkHelpers.Remove(sink);
                        this.m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        // After the last sink is removed, the connection point is released and the
                        // fields are reset, so the next add looks it up again.
                        if (this.m_aEventSinkHelpers.Count == 0)
                        {
                            this.Release();
                        }
                        return;
                    }
                }
            }
        }

        /// <summary>
        /// Both callers hold the lock. ReleaseComObject applies only to runtime callable wrappers,
        /// which is why the IsComObject check comes first.
        /// </summary>
        private void Release()
        {
            if (Marshal.IsComObject(this.m_ConnectionPoint))
            {
                Marshal.ReleaseComObject(this.m_ConnectionPoint);
            }
            this.m_ConnectionPoint = null;
            this.m_aEventSinkHelpers = null;
        }

        /// <summary>
        /// Unadvises every listed sink by its cookie, then releases the connection point. If
        /// nothing is advised, for example on a second call, it does nothing.
        /// </summary>
        public void Dispose()
        {
            lock (this)
            {
                if (this.m_ConnectionPoint != null)
                {
                    foreach (__NotifyIconCtrl_SinkHelper sink in this.m_aEventSinkHelpers)
                    {
                        this.m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                    }
                    this.Release();
                }
            }
        }

        /// <summary>
        /// The add accessor's hook captures value into the sink's MouseMove field. The remove
        /// accessor passes a reader for that same field, so only sinks made for this event can
        /// match. The other five events follow the same pattern.
        /// </summary>
        public event __NotifyIconCtrl_MouseMoveEventHandler MouseMove
        {
            add { this.Advise(s => s.m_MouseMoveDelegate = value); }
            remove { this.Unadvise(value, s => s.m_MouseMoveDelegate); }
        }

        public event __NotifyIconCtrl_MouseDownEventHandler MouseDown
        {
            add { this.Advise(s => s.m_MouseDownDelegate = value); }
            remove { this.Unadvise(value, s => s.m_MouseDownDelegate); }
        }

        public event __NotifyIconCtrl_MouseUpEventHandler MouseUp
        {
            add { this.Advise(s => s.m_MouseUpDelegate = value); }
            remove { this.Unadvise(value, s => s.m_MouseUpDelegate); }
        }

        public event __NotifyIconCtrl_DblClickEventHandler DblClick
        {
            add { this.Advise(s => s.m_DblClickDelegate = value); }
            remove { this.Unadvise(value, s => s.m_DblClickDelegate); }
        }

        public event __NotifyIconCtrl_ContextMenuEventHandler ContextMenu
        {
            add { this.Advise(s => s.m_ContextMenuDelegate = value); }
            remove { this.Unadvise(value, s => s.m_ContextMenuDelegate); }
        }

        /// <summary>
        /// Click's handler gets the short argument by reference, which the sink receives from the
        /// control and passes on.
        /// </summary>
        public event __NotifyIconCtrl_ClickEventHandler Click
        {
            add { this.Advise(s => s.m_ClickDelegate = value); }
            remove { this.Unadvise(value, s => s.m_ClickDelegate); }
        }
    }
}
