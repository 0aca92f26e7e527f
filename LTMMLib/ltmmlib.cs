/*
 * Declares five COM interfaces for a conversion object. Each interface is dual and extends the one
 * before it, so one runtime-callable wrapper can be cast to whichever level the native object
 * supports. Early-bound calls go through the object's vtable in declaration order. The DispId
 * values serve late-bound IDispatch callers. A ComImport interface lays out only the members it
 * declares itself, so each derived interface repeats the earlier members in the same order and
 * then appends its own: IltmmConvert8 adds two estimate methods and IltmmConvert9 adds pause and
 * run. No member has a body; the runtime makes each call into the native object.
 */
namespace LTMMLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System;

    /// <summary>
    /// A cast to this interface sends this Guid to QueryInterface, so it must match the native
    /// object's interface ID, and the cast throws InvalidCastException if the object does not
    /// expose it. There is no InterfaceType attribute, so the interface is dual by default: its
    /// vtable starts with the IUnknown and IDispatch slots, and the members below follow in the
    /// order written.
    /// </summary>
    [ComImport, Guid("0016106B-B1BA-11CE-ABC6-F5B2E79D9E3F"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IltmmConvert5 : IltmmConvert4
    {
        /// <summary>
        /// PreserveSig is not set, so a failing HRESULT from the native call is thrown as an
        /// exception and the bool is read from the retval slot. In a COM interface method, a bool
        /// marshals as a VARIANT_BOOL by default.
        /// </summary>
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool HasDialog([In] int Dialog);
        
        /// <summary>
        /// An early-bound call uses the slot given by this method's position in the list, not by
        /// its DispId, so moving it would send calls to a different native method.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(6)]
        void ShowDialog([In] int Dialog, [In] int hWnd);
        
        /// <summary>
        /// The DispIds skip values here (7, then 10 and 11). Gaps in DispIds matter only to
        /// late-bound callers and leave no gaps in the vtable.
        /// </summary>
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void StartConvert();
        
        /// <summary>
        /// The handle and the message number both cross as 32-bit integers, with no conversion on
        /// the managed side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(10)]
        void SetNotifyWindow([In] int hWnd, [In] int Msg);
        
        [DispId(11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void StopConvert();
        
        /// <summary>
        /// 0x19 and 0x1a are DispIds 25 and 26. Hex and decimal forms are mixed in this file, so 50
        /// further down falls between 0x2b (43) and 0x33 (51).
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x19)]
        void ResetSource();
        
        [DispId(0x1a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ResetTarget();
        
        /// <summary>
        /// Both this method and GetSubObjectDispatch take an int ObjType, but they differ in return
        /// marshaling. This one returns the raw IUnknown wrapped as an object, and a later cast to
        /// a declared interface performs another QueryInterface.
        /// </summary>
        [return: MarshalAs(UnmanagedType.IUnknown)]
        [DispId(0x1c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        object GetSubObject([In] int ObjType);
        
        [DispId(0x1d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void EditGraph();
        
        /// <summary>
        /// The return is marshaled as IDispatch, so the wrapper can be driven late-bound through
        /// dynamic or InvokeMember even if no managed interface is declared for it.
        /// </summary>
        [DispId(0x2b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object GetSubObjectDispatch([In] int ObjType);
        
        /// <summary>
        /// The stream is passed as an IUnknown pointer. A managed object given here is exposed
        /// through a COM callable wrapper, so a System.IO.Stream is not turned into a COM stream by
        /// the marshaler.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(50)]
        void SaveSettingsToStream([MarshalAs(UnmanagedType.IUnknown), In] object TargetStream, [In] int Flags);
        
        /// <summary>
        /// The path is marshaled as a BSTR that is allocated for the call and freed after it
        /// returns. A null string arrives as a null BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x33)]
        void SaveSettingsToFile([In, MarshalAs(UnmanagedType.BStr)] string TargetFile, [In] int Flags);
        
        /// <summary>
        /// This mirrors SaveSettingsToStream: the source is also passed as an IUnknown, and Flags
        /// passes through as a plain int with no check on the managed side.
        /// </summary>
        [DispId(0x34), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void LoadSettingsFromStream([MarshalAs(UnmanagedType.IUnknown), In] object sourcestream, [In] int Flags);
        
        /// <summary>
        /// The file name crosses as a BSTR, the same way as in SaveSettingsToFile.
        /// </summary>
        [DispId(0x35), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void LoadSettingsFromFile([In, MarshalAs(UnmanagedType.BStr)] string sourcefile, [In] int Flags);
        
        /// <summary>
        /// Takes the same int Flags shape as the four settings methods above and returns a bool
        /// marshaled as a VARIANT_BOOL.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x36)]
        bool CanSaveObjectSettings([In] int Flags);
    }

    /// <summary>
    /// Adds no members. It repeats IltmmConvert5's fifteen members in the same order with the same
    /// DispIds, so the declared slots line up with IltmmConvert5's, and its separate Guid is what a
    /// cast tests for.
    /// </summary>
    [ComImport, Guid("00161085-B1BA-11CE-ABC6-F5B2E79D9E3F"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IltmmConvert6 : IltmmConvert5
    {
        /// <summary>
        /// This stays the first slot after the IDispatch methods. Moving any repeated member shifts
        /// every later early-bound call onto a different native method.
        /// </summary>
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool HasDialog([In] int Dialog);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(6)]
        void ShowDialog([In] int Dialog, [In] int hWnd);
        
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void StartConvert();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(10)]
        void SetNotifyWindow([In] int hWnd, [In] int Msg);
        
        [DispId(11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void StopConvert();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x19)]
        void ResetSource();
        
        [DispId(0x1a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ResetTarget();
        
        [return: MarshalAs(UnmanagedType.IUnknown)]
        [DispId(0x1c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        object GetSubObject([In] int ObjType);
        
        [DispId(0x1d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void EditGraph();
        
        [DispId(0x2b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object GetSubObjectDispatch([In] int ObjType);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(50)]
        void SaveSettingsToStream([MarshalAs(UnmanagedType.IUnknown), In] object TargetStream, [In] int Flags);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x33)]
        void SaveSettingsToFile([In, MarshalAs(UnmanagedType.BStr)] string TargetFile, [In] int Flags);
        
        [DispId(0x34), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void LoadSettingsFromStream([MarshalAs(UnmanagedType.IUnknown), In] object sourcestream, [In] int Flags);
        
        [DispId(0x35), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void LoadSettingsFromFile([In, MarshalAs(UnmanagedType.BStr)] string sourcefile, [In] int Flags);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x36)]
        bool CanSaveObjectSettings([In] int Flags);
    }

    /// <summary>
    /// Again adds no members, repeating the same fifteen in the same order. Only its Guid differs,
    /// so a successful cast shows only that the object answers QueryInterface for this ID.
    /// </summary>
    [ComImport, Guid("0016108F-B1BA-11CE-ABC6-F5B2E79D9E3F"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IltmmConvert7 : IltmmConvert6
    {
        /// <summary>
        /// The repeated DispIds keep late-bound calls by ID the same whichever of these interfaces
        /// the caller holds.
        /// </summary>
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool HasDialog([In] int Dialog);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(6)]
        void ShowDialog([In] int Dialog, [In] int hWnd);
        
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void StartConvert();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(10)]
        void SetNotifyWindow([In] int hWnd, [In] int Msg);
        
        [DispId(11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void StopConvert();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x19)]
        void ResetSource();
        
        [DispId(0x1a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ResetTarget();
        
        [return: MarshalAs(UnmanagedType.IUnknown)]
        [DispId(0x1c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        object GetSubObject([In] int ObjType);
        
        [DispId(0x1d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void EditGraph();
        
        [DispId(0x2b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object GetSubObjectDispatch([In] int ObjType);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(50)]
        void SaveSettingsToStream([MarshalAs(UnmanagedType.IUnknown), In] object TargetStream, [In] int Flags);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x33)]
        void SaveSettingsToFile([In, MarshalAs(UnmanagedType.BStr)] string TargetFile, [In] int Flags);
        
        [DispId(0x34), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void LoadSettingsFromStream([MarshalAs(UnmanagedType.IUnknown), In] object sourcestream, [In] int Flags);
        
        [DispId(0x35), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void LoadSettingsFromFile([In, MarshalAs(UnmanagedType.BStr)] string sourcefile, [In] int Flags);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x36)]
        bool CanSaveObjectSettings([In] int Flags);
    }

    /// <summary>
    /// Repeats the fifteen members, then appends two at DispIds 0x3a (58) and 0x3b (59), which take
    /// the slots after CanSaveObjectSettings. A caller can test support with the as operator, which
    /// yields null instead of throwing when QueryInterface fails.
    /// </summary>
    [ComImport, Guid("00161097-B1BA-11CE-ABC6-F5B2E79D9E3F"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IltmmConvert8 : IltmmConvert7
    {
        /// <summary>
        /// These first fifteen declarations must stay identical in order to IltmmConvert7's, or the
        /// two appended methods would land in the wrong slots.
        /// </summary>
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool HasDialog([In] int Dialog);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(6)]
        void ShowDialog([In] int Dialog, [In] int hWnd);
        
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void StartConvert();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(10)]
        void SetNotifyWindow([In] int hWnd, [In] int Msg);
        
        [DispId(11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void StopConvert();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x19)]
        void ResetSource();
        
        [DispId(0x1a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ResetTarget();
        
        [return: MarshalAs(UnmanagedType.IUnknown)]
        [DispId(0x1c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        object GetSubObject([In] int ObjType);
        
        [DispId(0x1d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void EditGraph();
        
        [DispId(0x2b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object GetSubObjectDispatch([In] int ObjType);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(50)]
        void SaveSettingsToStream([MarshalAs(UnmanagedType.IUnknown), In] object TargetStream, [In] int Flags);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x33)]
        void SaveSettingsToFile([In, MarshalAs(UnmanagedType.BStr)] string TargetFile, [In] int Flags);
        
        [DispId(0x34), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void LoadSettingsFromStream([MarshalAs(UnmanagedType.IUnknown), In] object sourcestream, [In] int Flags);
        
        [DispId(0x35), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void LoadSettingsFromFile([In, MarshalAs(UnmanagedType.BStr)] string sourcefile, [In] int Flags);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x36)]
        bool CanSaveObjectSettings([In] int Flags);
        
        /// <summary>
        /// The Duration argument and the returned estimate both cross as 8-byte doubles passed by
        /// value, with no managed-side conversion.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x3a)]
        double EstimateOutputSize([In] double Duration);
        
        /// <summary>
        /// Takes no input and returns a 32-bit int read from the retval slot; a failing HRESULT
        /// surfaces as an exception, not as a sentinel value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x3b)]
        int EstimateOutputBitRate();
    }

    /// <summary>
    /// Repeats all seventeen members of IltmmConvert8 in order, then appends PauseConvert at DispId
    /// 60 and RunConvert at 0x3d (61).
    /// </summary>
    [ComImport, Guid("0016109D-B1BA-11CE-ABC6-F5B2E79D9E3F"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IltmmConvert9 : IltmmConvert8
    {
        [DispId(5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool HasDialog([In] int Dialog);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(6)]
        void ShowDialog([In] int Dialog, [In] int hWnd);
        
        [DispId(7), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void StartConvert();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(10)]
        void SetNotifyWindow([In] int hWnd, [In] int Msg);
        
        [DispId(11), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void StopConvert();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x19)]
        void ResetSource();
        
        [DispId(0x1a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ResetTarget();
        
        [return: MarshalAs(UnmanagedType.IUnknown)]
        [DispId(0x1c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        object GetSubObject([In] int ObjType);
        
        [DispId(0x1d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void EditGraph();
        
        [DispId(0x2b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object GetSubObjectDispatch([In] int ObjType);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(50)]
        void SaveSettingsToStream([MarshalAs(UnmanagedType.IUnknown), In] object TargetStream, [In] int Flags);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x33)]
        void SaveSettingsToFile([In, MarshalAs(UnmanagedType.BStr)] string TargetFile, [In] int Flags);
        
        [DispId(0x34), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void LoadSettingsFromStream([MarshalAs(UnmanagedType.IUnknown), In] object sourcestream, [In] int Flags);
        
        [DispId(0x35), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void LoadSettingsFromFile([In, MarshalAs(UnmanagedType.BStr)] string sourcefile, [In] int Flags);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x36)]
        bool CanSaveObjectSettings([In] int Flags);
        
        /// <summary>
        /// These two keep the slots they had in IltmmConvert8, so the same native methods are
        /// reached through either interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x3a)]
        double EstimateOutputSize([In] double Duration);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x3b)]
        int EstimateOutputBitRate();
        
        /// <summary>
        /// PauseConvert and RunConvert take the last two slots. A member added to a later interface
        /// has to go after them so that these slots stay where the native object has them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(60)]
        void PauseConvert();
        
        /// <summary>
        /// Takes no arguments and returns nothing; any failure reported by the native object is
        /// thrown as an exception to the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x3d)]
        void RunConvert();
    }
}
