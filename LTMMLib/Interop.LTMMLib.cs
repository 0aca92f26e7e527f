/*
 * Declares managed COM interop views of capture, conversion and collection objects, so that C#
 * code can call them through their dispatch and vtable interfaces. Each interface carries the
 * interface identifier the runtime passes to QueryInterface when a COM object is cast to it.
 * Several derived interfaces redeclare inherited members with new, keeping the same dispatch
 * identifiers as their bases. Collection interfaces share one shape: Item by index plus Find by a
 * key. Because none of these methods sets PreserveSig, a failing HRESULT from the native object
 * reaches the caller as an exception rather than a return code.
 */
namespace LTMMLib {
    using System;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// The Guid below identifies this interface to the COM object. Casting an object that does not
    /// implement it fails when the runtime queries for it.
    /// </summary>
    [TypeLibType(4160)]
    [Guid("001610B8-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    [ComImport()]
    public interface IltmmCaptureCtrl9 : IltmmCaptureCtrl8 {
        
        /// <summary>
        /// For a ComImport interface, the runtime lays out the interface's own vtable slots from
        /// its declarations in source order. Moving, adding or deleting a member here shifts which
        /// native method every later early-bound call reaches.
        /// </summary>
        [DispId(-522)]
        new void let_MouseIcon([In] [MarshalAs(UnmanagedType.Interface)] [ComAliasName("stdole.IPictureDisp")] stdole.IPictureDisp ppMouseIcon);
        
        [DispId(1)]
        new void StartCapture([In] int Mode);
        
        [DispId(2)]
        new void StopCapture();
        
        [DispId(13)]
        new bool HasDialog([In] int Dialog);
        
        [DispId(14)]
        new void ShowDialog([In] int Dialog, [In] int hWnd);
        
        /// <summary>
        /// FileName is passed as a BSTR and the bool as a COM boolean, following the MarshalAs
        /// attribute and default COM interface marshaling.
        /// </summary>
        [DispId(18)]
        new void CopyTarget([In] [MarshalAs(UnmanagedType.BStr)] string FileName, [In] bool AllowEscAbort);
        
        [DispId(19)]
        new void AllocTarget([In] int Size);
        
        [DispId(20)]
        new void ReadyCapture([In] int lMode);
        
        [DispId(21)]
        new int CaptureDIB();
        
        [DispId(31)]
        new void CaptureFrame();
        
        [DispId(33)]
        new bool IsModeAvailable([In] int Mode);
        
        /// <summary>
        /// The returned object is marshaled as a stdole picture interface. The caller therefore
        /// gets a runtime callable wrapper, not a managed bitmap.
        /// </summary>
        [DispId(34)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [return: ComAliasName("stdole.IPictureDisp")]
        new stdole.IPictureDisp CapturePicture();
        
        [DispId(35)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [return: ComAliasName("stdole.IPictureDisp")]
        new stdole.IPictureDisp GetStillPicture([In] int TimeOut);
        
        [DispId(36)]
        new int GetStillDIB([In] int TimeOut);
        
        [DispId(39)]
        new void ToggleFullScreenMode();
        
        [DispId(42)]
        new void TogglePreview();
        
        [DispId(43)]
        new void ToggleCloseCaptioning();
        
        [DispId(56)]
        new void ResetTarget();
        
        [DispId(63)]
        new void PauseCapture();
        
        [DispId(64)]
        new void RunCapture();
        
        /// <summary>
        /// GetSubObject and GetSubObjectDispatch take the same ObjType argument but marshal the
        /// result differently, as IUnknown here and as IDispatch below. The choice decides whether
        /// the caller gets an early-bound or a late-bound wrapper.
        /// </summary>
        [DispId(66)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        new object GetSubObject([In] int ObjType);
        
        [DispId(67)]
        new void EditGraph();
        
        [DispId(78)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        new object GetSubObjectDispatch([In] int ObjType);
        
        /// <summary>
        /// The position arguments here are floats, while the SetVideoWindowPos on the conversion
        /// interface takes ints. Code that drives both objects cannot share one call signature.
        /// </summary>
        [DispId(81)]
        new void SetVideoWindowPos([In] float Left, [In] float Top, [In] float Width, [In] float Height);
        
        [DispId(83)]
        new bool IsPreviewTapSupported([In] int Source, [In] int Tap);
        
        [DispId(84)]
        new void SaveStillDIB([In] [MarshalAs(UnmanagedType.BStr)] string FileName, [In] int TimeOut);
        
        [DispId(92)]
        new void SaveStillBitmap([In] [MarshalAs(UnmanagedType.BStr)] string FileName, [In] int Format, [In] int Quality, [In] int Flags, [In] int TimeOut);
        
        [DispId(93)]
        new void EnterEdit();
        
        [DispId(94)]
        new void LeaveEdit();
        
        [DispId(96)]
        new void SaveSettingsToStream([In] [MarshalAs(UnmanagedType.IUnknown)] object TargetStream, [In] int Flags);
        
        [DispId(97)]
        new void SaveSettingsToFile([In] [MarshalAs(UnmanagedType.BStr)] string TargetFile, [In] int Flags);
        
        [DispId(98)]
        new void LoadSettingsFromStream([In] [MarshalAs(UnmanagedType.IUnknown)] object sourcestream, [In] int Flags);
        
        [DispId(99)]
        new void LoadSettingsFromFile([In] [MarshalAs(UnmanagedType.BStr)] string sourcefile, [In] int Flags);
        
        [DispId(100)]
        new bool CanSaveObjectSettings([In] int Flags);
        
        [DispId(109)]
        new double EstimateOutputSize([In] double Duration);
        
        [DispId(110)]
        new int EstimateOutputBitRate();
    }
    
    /// <summary>
    /// Redeclares IltmmCaptureInputs1's Item and Find with the same dispatch identifiers, 2 and 5.
    /// A call through either interface reaches the same dispatch member.
    /// </summary>
    [TypeLibType(4160)]
    [Guid("0016108D-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    [ComImport()]
    public interface IltmmCaptureInputs : IltmmCaptureInputs1 {
        
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        new ltmmCaptureInput Item([In] int Index);
        
        [DispId(5)]
        new int Find([In] [MarshalAs(UnmanagedType.BStr)] string Name);
    }
    
    /// <summary>
    /// Base collection of capture inputs: Item looks up an entry by position and Find looks one up
    /// by name, with the result's meaning left to the native object.
    /// </summary>
    [TypeLibType(4160)]
    [Guid("00161002-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    [ComImport()]
    public interface IltmmCaptureInputs1 {
        
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ltmmCaptureInput Item([In] int Index);
        
        [DispId(5)]
        int Find([In] [MarshalAs(UnmanagedType.BStr)] string Name);
    }
    
    /// <summary>
    /// Unlike the name-keyed collections, Find here takes a width and height pair. Count and
    /// Selection carry no DispId, so only their position after Find fixes their vtable slots.
    /// </summary>
    [TypeLibType(4160)]
    [Guid("0016103A-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    [ComImport()]
    public interface IltmmCaptureSizes {
        
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ltmmCaptureSize Item([In] int Index);
        
        /// <summary>
        /// Find takes pixel dimensions; the int it returns comes straight from the native object.
        /// </summary>
        [DispId(5)]
        int Find([In] int Width, [In] int Height);
        
        /// <summary>
        /// Number of entries; Item takes 0 to Count - 1.
        /// </summary>
        int Count { get; }
        
        /// <summary>
        /// Index of the selected entry, or -1 for none.
        /// </summary>
        int Selection { get; set; }
    }
    
    /// <summary>
    /// This subtype collection exposes only Item and Find. Whatever bounds Item accepts are not
    /// visible through this interface.
    /// </summary>
    [TypeLibType(4160)]
    [Guid("00161074-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    [ComImport()]
    public interface IltmmCaptureSubTypes {
        
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ltmmCaptureSubType Item([In] int Index);
        
        [DispId(5)]
        int Find([In] [MarshalAs(UnmanagedType.BStr)] string Name);
    }
    
    /// <summary>
    /// Extends IltmmCompressors1 and adds Count and Selection after the three redeclared members.
    /// The redeclarations must stay first and in the base's order for the added properties to land
    /// in the right slots.
    /// </summary>
    [TypeLibType(4160)]
    [Guid("00161096-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    [ComImport()]
    public interface IltmmCompressors : IltmmCompressors1 {
        
        // from IltmmCompressors1
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        new ltmmCompressor Item([In] int Index);
        
        // from IltmmCompressors1
        [DispId(5)]
        new int Find([In] [MarshalAs(UnmanagedType.BStr)] string Name);
        
        // from IltmmCompressors1
        [DispId(6)]
        new void Refresh();
        
        /// <summary>
        /// Number of entries; Item takes 0 to Count - 1.
        /// </summary>
        int Count { get; }
        
        /// <summary>
        /// Index of the selected entry, or -1 for none.
        /// </summary>
        int Selection { get; set; }
    }
    
    /// <summary>
    /// Refresh takes no arguments and returns nothing, so any change it makes is only visible
    /// through later Item, Find or, on the derived interface, Count calls.
    /// </summary>
    [TypeLibType(4160)]
    [Guid("00161004-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    [ComImport()]
    public interface IltmmCompressors1 {
        
        [DispId(2)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ltmmCompressor Item([In] int Index);
        
        [DispId(5)]
        int Find([In] [MarshalAs(UnmanagedType.BStr)] string Name);
        
        [DispId(6)]
        void Refresh();
    }
    
    /// <summary>
    /// Declares its base as IltmmConvert12, yet its first seven members repeat IltmmConvert1's
    /// dispatch identifiers, 5, 6, 7, 10, 11, 25 and 26. Late-bound callers therefore reach the
    /// same members through either interface.
    /// </summary>
    [TypeLibType(4160)]
    [Guid("001610B5-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    [ComImport()]
    public interface IltmmConvert : IltmmConvert12 {
        
        /// <summary>
        /// Dialog is an int selector whose values this interface does not define; HasDialog and
        /// ShowDialog take the same selector.
        /// </summary>
        [DispId(5)]
        new bool HasDialog([In] int Dialog);
        
        [DispId(6)]
        new void ShowDialog([In] int Dialog, [In] int hWnd);
        
        [DispId(7)]
        new void StartConvert();
        
        [DispId(10)]
        new void SetNotifyWindow([In] int hWnd, [In] int Msg);
        
        [DispId(11)]
        new void StopConvert();
        
        [DispId(25)]
        new void ResetSource();
        
        [DispId(26)]
        new void ResetTarget();
        
        [DispId(28)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        new object GetSubObject([In] int ObjType);
        
        [DispId(29)]
        new void EditGraph();
        
        [DispId(43)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        new object GetSubObjectDispatch([In] int ObjType);
        
        [DispId(50)]
        new void SaveSettingsToStream([In] [MarshalAs(UnmanagedType.IUnknown)] object TargetStream, [In] int Flags);
        
        [DispId(51)]
        new void SaveSettingsToFile([In] [MarshalAs(UnmanagedType.BStr)] string TargetFile, [In] int Flags);
        
        [DispId(52)]
        new void LoadSettingsFromStream([In] [MarshalAs(UnmanagedType.IUnknown)] object sourcestream, [In] int Flags);
        
        [DispId(53)]
        new void LoadSettingsFromFile([In] [MarshalAs(UnmanagedType.BStr)] string sourcefile, [In] int Flags);
        
        [DispId(54)]
        new bool CanSaveObjectSettings([In] int Flags);
        
        [DispId(58)]
        new double EstimateOutputSize([In] double Duration);
        
        [DispId(59)]
        new int EstimateOutputBitRate();
        
        [DispId(60)]
        new void PauseConvert();
        
        [DispId(61)]
        new void RunConvert();
        
        [DispId(65)]
        new void ToggleFullScreenMode();
        
        /// <summary>
        /// The int parameters differ from the float version on the capture interface. Passing
        /// fractional positions here truncates them during the managed conversion to int.
        /// </summary>
        [DispId(72)]
        new void SetVideoWindowPos([In] int Left, [In] int Top, [In] int Width, [In] int Height);
        
        [DispId(76)]
        new void SaveStillBitmap([In] [MarshalAs(UnmanagedType.BStr)] string FileName, [In] int Format, [In] int Quality, [In] int Flags, [In] int TimeOut);
        
        [DispId(79)]
        new void OpenLogFile([In] [MarshalAs(UnmanagedType.BStr)] string FileName, [In] int Flags);
        
        [DispId(80)]
        new void CloseLogFile();
    }
    
    /// <summary>
    /// The smallest conversion interface, with only dialog, start and stop, notification and reset
    /// members. Its members reuse dispatch identifiers with IltmmConvert, so late binding by DispId
    /// behaves alike on both.
    /// </summary>
    [TypeLibType(4160)]
    [Guid("00161010-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    [ComImport()]
    public interface IltmmConvert1 {
        
        /// <summary>
        /// Returns a bool over COM. Callers may check it before calling ShowDialog with the same
        /// Dialog value.
        /// </summary>
        [DispId(5)]
        bool HasDialog([In] int Dialog);
        
        [DispId(6)]
        void ShowDialog([In] int Dialog, [In] int hWnd);
        
        [DispId(7)]
        void StartConvert();
        
        [DispId(10)]
        void SetNotifyWindow([In] int hWnd, [In] int Msg);
        
        [DispId(11)]
        void StopConvert();
        
        [DispId(25)]
        void ResetSource();
        
        [DispId(26)]
        void ResetTarget();
    }
}
