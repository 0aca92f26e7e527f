/*
 * Declares managed views of a chain of versioned COM dual interfaces for a media conversion
 * control, so managed code can drive conversion, dialogs, settings persistence, still capture and
 * logging through the runtime's COM interop. IltmmConvertCtrl10 extends IltmmConvertCtrl9,
 * IltmmConvertCtrl11 extends 10, IltmmConvertCtrl12 extends 11, and IltmmConvertCtrl extends 12,
 * while IltmmConvertCtrl1 stands alone. Each derived interface shown redeclares its methods with
 * the new modifier, because COM interop builds an interface's vtable only from the members that
 * interface itself declares, in declaration order. No state is held here: each call is forwarded
 * to the native object behind the runtime-callable wrapper, and since no method sets PreserveSig,
 * a failing HRESULT is thrown as an exception.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace LTMMLib {


    /// <summary>
    /// The most derived interface shown. Its GUID is what QueryInterface is asked for when the
    /// wrapper is cast to it, and TypeLibType 4160 combines the dispatchable and dual flags, so
    /// members can be reached either through the vtable or late-bound through IDispatch by DispId.
    /// It carries the same 23 methods as IltmmConvertCtrl12, under its own identity.
    /// </summary>
    [ComImport]
    [Guid("001610B6-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    [TypeLibType(4160)]
    public interface IltmmConvertCtrl : IltmmConvertCtrl12 {
        /// <summary>
        /// ComImport members have no managed body; InternalCall lets the runtime route each call to
        /// the vtable slot given by the member's position in this list. Reordering, inserting or
        /// removing a member shifts every later slot, so early-bound calls would land on a
        /// different native method.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        new bool HasDialog([In] int Dialog);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        new void ShowDialog([In] int Dialog, [In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        new void StartConvert();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(10)]
        new void StopConvert();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(24)]
        new void ResetSource();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(25)]
        new void ResetTarget();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(27)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        new object GetSubObject([In] int ObjType);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(28)]
        new void EditGraph();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(42)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        new object GetSubObjectDispatch([In] int ObjType);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(50)]
        new void SaveSettingsToStream([In, MarshalAs(UnmanagedType.IUnknown)] object TargetStream, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(51)]
        new void SaveSettingsToFile([In, MarshalAs(UnmanagedType.BStr)] string TargetFile, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(52)]
        new void LoadSettingsFromStream([In, MarshalAs(UnmanagedType.IUnknown)] object sourcestream, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(53)]
        new void LoadSettingsFromFile([In, MarshalAs(UnmanagedType.BStr)] string sourcefile, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(54)]
        new bool CanSaveObjectSettings([In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(58)]
        new double EstimateOutputSize([In] double Duration);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(59)]
        new int EstimateOutputBitRate();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(60)]
        new void PauseConvert();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(61)]
        new void RunConvert();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(65)]
        new void ToggleFullScreenMode();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(72)]
        new void SetVideoWindowPos([In] int Left, [In] int Top, [In] int Width, [In] int Height);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(76)]
        new void SaveStillBitmap([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] int Format, [In] int Quality, [In] int Flags, [In] int TimeOut);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(79)]
        new void OpenLogFile([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(80)]
        new void CloseLogFile();
    }

    /// <summary>
    /// The base version, with no parent interface and only six methods. Their DispIds, 5, 6, 7, 10,
    /// 24 and 25, match the first six members of every later version shown, so late-bound code
    /// written against this interface keeps working by DispId.
    /// </summary>
    [ComImport]
    [TypeLibType(4160)]
    [Guid("00161013-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    public interface IltmmConvertCtrl1 {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        bool HasDialog([In] int Dialog);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        void ShowDialog([In] int Dialog, [In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        void StartConvert();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(10)]
        void StopConvert();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(24)]
        void ResetSource();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(25)]
        void ResetTarget();
    }

    /// <summary>
    /// Declares 21 methods, ending at SaveStillBitmap, and has no logging members. Casting the
    /// wrapper to this type works only if the native object answers QueryInterface for this GUID.
    /// </summary>
    [ComImport]
    [TypeLibType(4160)]
    [Guid("001610A0-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    public interface IltmmConvertCtrl10 : IltmmConvertCtrl9 {
        /// <summary>
        /// The members common to IltmmConvertCtrl1 come first, in the same order, so their vtable
        /// slots keep the same relative positions across versions.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        new bool HasDialog([In] int Dialog);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        new void ShowDialog([In] int Dialog, [In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        new void StartConvert();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(10)]
        new void StopConvert();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(24)]
        new void ResetSource();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(25)]
        new void ResetTarget();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(27)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        new object GetSubObject([In] int ObjType);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(28)]
        new void EditGraph();
        /// <summary>
        /// DispIds jump between members, for example from 28 to 42 and from 65 to 72. Late binding
        /// uses these numbers directly, so each must match the native dispatch table, whatever the
        /// slot order.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(42)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        new object GetSubObjectDispatch([In] int ObjType);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(50)]
        new void SaveSettingsToStream([In, MarshalAs(UnmanagedType.IUnknown)] object TargetStream, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(51)]
        new void SaveSettingsToFile([In, MarshalAs(UnmanagedType.BStr)] string TargetFile, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(52)]
        new void LoadSettingsFromStream([In, MarshalAs(UnmanagedType.IUnknown)] object sourcestream, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(53)]
        new void LoadSettingsFromFile([In, MarshalAs(UnmanagedType.BStr)] string sourcefile, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(54)]
        new bool CanSaveObjectSettings([In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(58)]
        new double EstimateOutputSize([In] double Duration);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(59)]
        new int EstimateOutputBitRate();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(60)]
        new void PauseConvert();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(61)]
        new void RunConvert();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(65)]
        new void ToggleFullScreenMode();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(72)]
        new void SetVideoWindowPos([In] int Left, [In] int Top, [In] int Width, [In] int Height);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(76)]
        new void SaveStillBitmap([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] int Format, [In] int Quality, [In] int Flags, [In] int TimeOut);
    }

    /// <summary>
    /// Extends IltmmConvertCtrl10 by appending OpenLogFile and CloseLogFile after the 21 members it
    /// repeats. Because they come last, every earlier slot stays at the position it had in version
    /// 10.
    /// </summary>
    [ComImport]
    [Guid("001610A4-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    [TypeLibType(4160)]
    public interface IltmmConvertCtrl11 : IltmmConvertCtrl10 {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        new bool HasDialog([In] int Dialog);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        new void ShowDialog([In] int Dialog, [In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        new void StartConvert();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(10)]
        new void StopConvert();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(24)]
        new void ResetSource();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(25)]
        new void ResetTarget();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(27)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        new object GetSubObject([In] int ObjType);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(28)]
        new void EditGraph();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(42)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        new object GetSubObjectDispatch([In] int ObjType);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(50)]
        new void SaveSettingsToStream([In, MarshalAs(UnmanagedType.IUnknown)] object TargetStream, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(51)]
        new void SaveSettingsToFile([In, MarshalAs(UnmanagedType.BStr)] string TargetFile, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(52)]
        new void LoadSettingsFromStream([In, MarshalAs(UnmanagedType.IUnknown)] object sourcestream, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(53)]
        new void LoadSettingsFromFile([In, MarshalAs(UnmanagedType.BStr)] string sourcefile, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(54)]
        new bool CanSaveObjectSettings([In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(58)]
        new double EstimateOutputSize([In] double Duration);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(59)]
        new int EstimateOutputBitRate();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(60)]
        new void PauseConvert();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(61)]
        new void RunConvert();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(65)]
        new void ToggleFullScreenMode();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(72)]
        new void SetVideoWindowPos([In] int Left, [In] int Top, [In] int Width, [In] int Height);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(76)]
        new void SaveStillBitmap([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] int Format, [In] int Quality, [In] int Flags, [In] int TimeOut);
        /// <summary>
        /// Appended after SaveStillBitmap, at DispId 79. Keeping new members at the end is what
        /// leaves the earlier vtable slots unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(79)]
        new void OpenLogFile([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(80)]
        new void CloseLogFile();
    }

    /// <summary>
    /// Repeats the 23 members of IltmmConvertCtrl11 with the same order, DispIds and marshalling,
    /// and only its GUID differs. The cast to this interface succeeds only if the native object
    /// recognises that GUID.
    /// </summary>
    [ComImport]
    [TypeLibType(4160)]
    [Guid("001610B0-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    public interface IltmmConvertCtrl12 : IltmmConvertCtrl11 {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5)]
        new bool HasDialog([In] int Dialog);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6)]
        new void ShowDialog([In] int Dialog, [In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(7)]
        new void StartConvert();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(10)]
        new void StopConvert();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(24)]
        new void ResetSource();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(25)]
        new void ResetTarget();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(27)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        new object GetSubObject([In] int ObjType);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(28)]
        new void EditGraph();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(42)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        new object GetSubObjectDispatch([In] int ObjType);
        /// <summary>
        /// Settings can be saved and loaded either through a stream or through a file path. The
        /// Flags value is forwarded unchanged in both forms, and CanSaveObjectSettings takes the
        /// same kind of Flags argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(50)]
        new void SaveSettingsToStream([In, MarshalAs(UnmanagedType.IUnknown)] object TargetStream, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(51)]
        new void SaveSettingsToFile([In, MarshalAs(UnmanagedType.BStr)] string TargetFile, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(52)]
        new void LoadSettingsFromStream([In, MarshalAs(UnmanagedType.IUnknown)] object sourcestream, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(53)]
        new void LoadSettingsFromFile([In, MarshalAs(UnmanagedType.BStr)] string sourcefile, [In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(54)]
        new bool CanSaveObjectSettings([In] int Flags);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(58)]
        new double EstimateOutputSize([In] double Duration);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(59)]
        new int EstimateOutputBitRate();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(60)]
        new void PauseConvert();
        /// <summary>
        /// RunConvert and PauseConvert sit beside StartConvert and StopConvert as separate entry
        /// points. This declaration adds no ordering checks between them; any rule on call order is
        /// enforced by the native object and reported as an exception from a failing HRESULT.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(61)]
        new void RunConvert();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(65)]
        new void ToggleFullScreenMode();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(72)]
        new void SetVideoWindowPos([In] int Left, [In] int Top, [In] int Width, [In] int Height);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(76)]
        new void SaveStillBitmap([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] int Format, [In] int Quality, [In] int Flags, [In] int TimeOut);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(79)]
        new void OpenLogFile([In, MarshalAs(UnmanagedType.BStr)] string FileName, [In] int Flags);
        /// <summary>
        /// Last slot of this interface. Any member added to a later version must go after it so
        /// that the existing slots stay where they are.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(80)]
        new void CloseLogFile();
    }
}
