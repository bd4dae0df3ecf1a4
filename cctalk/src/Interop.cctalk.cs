/*
 * Declares .NET bindings for a COM component with four commands (Send, Connect by a port byte,
 * Disconnect, Selftest) and three outgoing events carrying an object, a channel byte and an
 * error-code byte. Calls run through IcctalkPM's dispatch IDs to the runtime-implemented
 * CcctalkPMClass. Events arrive as calls on the _IcctalkPMEvents dispatch interface, which
 * _IcctalkPMEvents_SinkHelper forwards to whichever delegate field is set. The same method keeps
 * the same DispId on CcctalkPMClass and IcctalkPM.
 */
namespace cctalk
{
    using System;
    using System.Diagnostics.CodeAnalysis;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    /// <summary>
    /// Event sink; with ClassInterfaceType.None, COM sees only the _IcctalkPMEvents methods it
    /// implements.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _IcctalkPMEvents_SinkHelper : _IcctalkPMEvents
    {
        /// <summary>
        /// Each event call reads the matching field; while it is null, that event is dropped
        /// without error.
        /// </summary>
        public _IcctalkPMEvents_TransferEventHandler m_TransferDelegate;
        public _IcctalkPMEvents_CoinEventEventHandler m_CoinEventDelegate;
        public _IcctalkPMEvents_ErrorEventHandler m_ErrorDelegate;
        /// <summary>
        /// Set to zero by the constructor; no member of this class reads it.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// Passes the payload object on unchanged to m_TransferDelegate.
        /// </summary>
        public void Transfer(object a)
        {
            if (this.m_TransferDelegate != null)
            {
                this.m_TransferDelegate(a);
            }
        }
        /// <summary>
        /// Same null check as Transfer, passing on the channel byte.
        /// </summary>
        public void CoinEvent(byte a)
        {
            if (this.m_CoinEventDelegate != null)
            {
                this.m_CoinEventDelegate(a);
            }
        }
        /// <summary>
        /// Same pattern, passing on the error-code byte.
        /// </summary>
        public void Error(byte a)
        {
            if (this.m_ErrorDelegate != null)
            {
                this.m_ErrorDelegate(a);
            }
        }
        /// <summary>
        /// Internal, so only this assembly can create a sink; until a field is assigned, no event
        /// reaches .NET code.
        /// </summary>
        internal _IcctalkPMEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_TransferDelegate = null;
            this.m_CoinEventDelegate = null;
            this.m_ErrorDelegate = null;
        }
    }

    /// <summary>
    /// ComImport: the runtime supplies the body and creates the COM object from this Guid.
    /// ComSourceInterfaces takes a null-separated list ended by two nulls.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate), DefaultMember("Coins"), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("cctalk._IcctalkPMEvents\0\0"), Guid("6A7CAEB2-C70D-4FC1-83F0-A52E40185BC2")]
    [ComImport]
    public class CcctalkPMClass : IcctalkPM, CcctalkPM, _IcctalkPMEvents_Event
    {
        /// <summary>
        /// InternalCall with no body: the runtime routes each call to the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
        public virtual extern void Send([MarshalAs(UnmanagedType.Struct), In] object data);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        public virtual extern void Connect([In] byte COM_Port);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        public virtual extern void Disconnect();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(10)]
        public virtual extern void Selftest();
        /// <summary>
        /// Bodiless events; subscribing goes through _IcctalkPMEvents_Event to its event provider.
        /// </summary>
        public virtual extern event _IcctalkPMEvents_TransferEventHandler Transfer;
        public virtual extern event _IcctalkPMEvents_CoinEventEventHandler CoinEvent;
        public virtual extern event _IcctalkPMEvents_ErrorEventHandler Error;
    }

    /// <summary>
    /// The coclass interface: what a program declares and creates; New on it makes a CcctalkPMClass.
    /// </summary>
    [CoClass(typeof(CcctalkPMClass)), Guid("CBA747A4-39A1-4FF5-BE2E-1E6C9FEA5975")]
    [ComImport]
    public interface CcctalkPM : IcctalkPM, _IcctalkPMEvents_Event
    {
    }

    /// <summary>
    /// The .NET events of _IcctalkPMEvents; the runtime hands a subscription on the COM object to
    /// _IcctalkPMEvents_EventProvider.
    /// </summary>
    [ComEventInterface(typeof(_IcctalkPMEvents), typeof(_IcctalkPMEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _IcctalkPMEvents_Event
    {
        event _IcctalkPMEvents_TransferEventHandler Transfer;
        event _IcctalkPMEvents_CoinEventEventHandler CoinEvent;
        event _IcctalkPMEvents_ErrorEventHandler Error;
    }

    /// <summary>
    /// Dual interface: callable through IDispatch by DispId or through the vtable, whose slots
    /// follow declaration order, so reordering these methods changes the binding.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), DefaultMember("Coins"), Guid("CBA747A4-39A1-4FF5-BE2E-1E6C9FEA5975")]
    [ComImport]
    public interface IcctalkPM
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(1)]
        void Send([MarshalAs(UnmanagedType.Struct), In] object data);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        void Connect([In] byte COM_Port);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(6)]
        void Disconnect();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(10)]
        void Selftest();
    }

    /// <summary>
    /// Dispatch-only, so the component reaches these methods by DispIds 1 to 3, not by vtable slot.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), Guid("35623AF4-1B90-4320-9A08-E41D2021465E")]
    [ComImport]
    public interface _IcctalkPMEvents
    {
        /// <summary>
        /// UnmanagedType.Struct on an object parameter marshals it as a VARIANT.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall)]
        void Transfer([MarshalAs(UnmanagedType.Struct), In] object data);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(2)]
        void CoinEvent([In] byte Channel);
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall)]
        void Error([In] byte ErrorCode);
    }

    /// <summary>
    /// ComVisible(false) keeps the three delegates out of the COM-visible surface.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IcctalkPMEvents_CoinEventEventHandler([In] byte Channel);

    [ComVisible(false)]
    public delegate void _IcctalkPMEvents_ErrorEventHandler([In] byte ErrorCode);

    [ComVisible(false)]
    public delegate void _IcctalkPMEvents_TransferEventHandler([MarshalAs(UnmanagedType.Struct), In] object data);
}
