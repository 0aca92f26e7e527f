namespace LTMMLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// IltmmConvertCtrl9 Interface </summary>
    [ComImport()]
    [TypeLibType(((System.Int16)(4160)))]
    [Guid("0016109E-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    public interface IltmmConvertCtrl9 : IltmmConvertCtrl8
    {
        
        /// <summary>
        /// HasDialog Method </summary>
        /// <param name="Dialog">
        /// [in] parameter Dialog </param>
        /// <returns>
        /// Return type: bool</returns> 
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool HasDialog([In()] int Dialog);
        
        /// <summary>
        /// ShowDialog Method </summary>
        /// <param name="Dialog">
        /// [in] parameter Dialog </param>
        /// <param name="hWnd">
        /// [in] parameter hWnd </param>
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ShowDialog([In()] int Dialog, [In()] int hWnd);
        
        /// <summary>
        /// StartConvert Method </summary>
        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void StartConvert();
        
        /// <summary>
        /// StopConvert Method </summary>
        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void StopConvert();
        
        /// <summary>
        /// ResetSource Method </summary>
        [DispId(24)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ResetSource();
        
        /// <summary>
        /// ResetTarget Method </summary>
        [DispId(25)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ResetTarget();
        
        /// <summary>
        /// GetSubObject Method </summary>
        /// <param name="ObjType">
        /// [in] parameter ObjType </param>
        /// <returns>
        /// Return type: object</returns> 
        [DispId(27)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        object GetSubObject([In()] int ObjType);
        
        /// <summary>
        /// EditGraph Method </summary>
        [DispId(28)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void EditGraph();
        
        /// <summary>
        /// GetSubObjectDispatch Method </summary>
        /// <param name="ObjType">
        /// [in] parameter ObjType </param>
        /// <returns>
        /// Return type: object</returns> 
        [DispId(42)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object GetSubObjectDispatch([In()] int ObjType);
        
        /// <summary>
        /// SaveSettingsToStream Method </summary>
        /// <param name="TargetStream">
        /// [in] parameter TargetStream </param>
        /// <param name="Flags">
        /// [in] parameter Flags </param>
        [DispId(50)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SaveSettingsToStream([In(), MarshalAs(UnmanagedType.IUnknown)] object TargetStream, [In()] int Flags);
        
        /// <summary>
        /// SaveSettingsToFile Method </summary>
        /// <param name="TargetFile">
        /// [in] parameter TargetFile </param>
        /// <param name="Flags">
        /// [in] parameter Flags </param>
        [DispId(51)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SaveSettingsToFile([In(), MarshalAs(UnmanagedType.BStr)] string TargetFile, [In()] int Flags);
        
        /// <summary>
        /// LoadSettingsFromStream Method </summary>
        /// <param name="sourcestream">
        /// [in] parameter sourcestream </param>
        /// <param name="Flags">
        /// [in] parameter Flags </param>
        [DispId(52)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void LoadSettingsFromStream([In(), MarshalAs(UnmanagedType.IUnknown)] object sourcestream, [In()] int Flags);
        
        /// <summary>
        /// LoadSettingsFromFile Method </summary>
        /// <param name="sourcefile">
        /// [in] parameter sourcefile </param>
        /// <param name="Flags">
        /// [in] parameter Flags </param>
        [DispId(53)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void LoadSettingsFromFile([In(), MarshalAs(UnmanagedType.BStr)] string sourcefile, [In()] int Flags);
        
        /// <summary>
        /// CanSaveObjectSettings Method </summary>
        /// <param name="Flags">
        /// [in] parameter Flags </param>
        /// <returns>
        /// Return type: bool</returns> 
        [DispId(54)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool CanSaveObjectSettings([In()] int Flags);
        
        /// <summary>
        /// EstimateOutputSize Method </summary>
        /// <param name="Duration">
        /// [in] parameter Duration </param>
        /// <returns>
        /// Return type: double</returns> 
        [DispId(58)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        double EstimateOutputSize([In()] double Duration);
        
        /// <summary>
        /// EstimateOutputBitRate Method </summary>
        /// <returns>
        /// Return type: int</returns> 
        [DispId(59)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int EstimateOutputBitRate();
        
        /// <summary>
        /// PauseConvert Method </summary>
        [DispId(60)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void PauseConvert();
        
        /// <summary>
        /// RunConvert Method </summary>
        [DispId(61)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void RunConvert();
    }
    
    /// <summary>
    /// IltmmDVDControl Interface </summary>
    [ComImport()]
    [TypeLibType(((System.Int16)(4160)))]
    [Guid("0016107E-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    public interface IltmmDVDControl
    {
        
        /// <summary>
        /// GetButtonAtPosition Method </summary>
        /// <param name="x">
        /// [in] parameter x </param>
        /// <param name="y">
        /// [in] parameter y </param>
        /// <returns>
        /// Return type: int</returns> 
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetButtonAtPosition([In()] int x, [In()] int y);
        
        /// <summary>
        /// GetButtonTop Method </summary>
        /// <param name="button">
        /// [in] parameter button </param>
        /// <returns>
        /// Return type: int</returns> 
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetButtonTop([In()] int button);
        
        /// <summary>
        /// GetButtonLeft Method </summary>
        /// <param name="button">
        /// [in] parameter button </param>
        /// <returns>
        /// Return type: int</returns> 
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetButtonLeft([In()] int button);
        
        /// <summary>
        /// GetButtonWidth Method </summary>
        /// <param name="button">
        /// [in] parameter button </param>
        /// <returns>
        /// Return type: int</returns> 
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetButtonWidth([In()] int button);
        
        /// <summary>
        /// GetButtonHeight Method </summary>
        /// <param name="button">
        /// [in] parameter button </param>
        /// <returns>
        /// Return type: int</returns> 
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetButtonHeight([In()] int button);
        
        /// <summary>
        /// GetNumberOfChapters Method </summary>
        /// <param name="title">
        /// [in] parameter title </param>
        /// <returns>
        /// Return type: int</returns> 
        [DispId(9)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetNumberOfChapters([In()] int title);
        
        /// <summary>
        /// GetAudioLanguage Method </summary>
        /// <param name="Stream">
        /// [in] parameter Stream </param>
        /// <returns>
        /// Return type: int</returns> 
        [DispId(15)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetAudioLanguage([In()] int Stream);
        
        /// <summary>
        /// IsAudioStreamEnabled Method </summary>
        /// <param name="Stream">
        /// [in] parameter Stream </param>
        /// <returns>
        /// Return type: bool</returns> 
        [DispId(20)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool IsAudioStreamEnabled([In()] int Stream);
        
        /// <summary>
        /// GetSubpictureLanguage Method </summary>
        /// <param name="Stream">
        /// [in] parameter Stream </param>
        /// <returns>
        /// Return type: int</returns> 
        [DispId(25)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetSubpictureLanguage([In()] int Stream);
        
        /// <summary>
        /// IsSubpictureStreamEnabled Method </summary>
        /// <param name="Stream">
        /// [in] parameter Stream </param>
        /// <returns>
        /// Return type: bool</returns> 
        [DispId(26)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        bool IsSubpictureStreamEnabled([In()] int Stream);
        
        /// <summary>
        /// GetTitleParentalLevels Method </summary>
        /// <param name="title">
        /// [in] parameter title </param>
        /// <returns>
        /// Return type: int</returns> 
        [DispId(29)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetTitleParentalLevels([In()] int title);
        
        /// <summary>
        /// Pause Method </summary>
        /// <param name="State">
        /// [in] parameter State </param>
        [DispId(31)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Pause([In()] bool State);
        
        /// <summary>
        /// PlayAtTime Method </summary>
        /// <param name="Timecode">
        /// [in] parameter Timecode </param>
        [DispId(32)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void PlayAtTime([In()] int Timecode);
        
        /// <summary>
        /// PlayAtTimeInTitle Method </summary>
        /// <param name="title">
        /// [in] parameter title </param>
        /// <param name="Timecode">
        /// [in] parameter Timecode </param>
        [DispId(33)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void PlayAtTimeInTitle([In()] int title, [In()] int Timecode);
        
        /// <summary>
        /// PlayBackwards Method </summary>
        /// <param name="speed">
        /// [in] parameter speed </param>
        [DispId(34)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void PlayBackwards([In()] double speed);
        
        /// <summary>
        /// PlayChapter Method </summary>
        /// <param name="chapter">
        /// [in] parameter chapter </param>
        [DispId(35)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void PlayChapter([In()] int chapter);
        
        /// <summary>
        /// PlayChapterInTitle Method </summary>
        /// <param name="title">
        /// [in] parameter title </param>
        /// <param name="chapter">
        /// [in] parameter chapter </param>
        [DispId(36)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void PlayChapterInTitle([In()] int title, [In()] int chapter);
        
        /// <summary>
        /// PlayChaptersAutoStop Method </summary>
        /// <param name="title">
        /// [in] parameter title </param>
        /// <param name="chapter">
        /// [in] parameter chapter </param>
        /// <param name="chapterstoplay">
        /// [in] parameter chapterstoplay </param>
        [DispId(37)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void PlayChaptersAutoStop([In()] int title, [In()] int chapter, [In()] int chapterstoplay);
        
        /// <summary>
        /// PlayForwards Method </summary>
        /// <param name="speed">
        /// [in] parameter speed </param>
        [DispId(38)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void PlayForwards([In()] double speed);
        
        /// <summary>
        /// PlayNextChapter Method </summary>
        [DispId(39)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void PlayNextChapter();
        
        /// <summary>
        /// PlayPeriodInTitleAutoStop Method </summary>
        /// <param name="title">
        /// [in] parameter title </param>
        /// <param name="starttime">
        /// [in] parameter starttime </param>
        /// <param name="stoptime">
        /// [in] parameter stoptime </param>
        [DispId(40)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void PlayPeriodInTitleAutoStop([In()] int title, [In()] int starttime, [In()] int stoptime);
        
        /// <summary>
        /// PlayPrevChapter Method </summary>
        [DispId(41)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void PlayPrevChapter();
        
        /// <summary>
        /// PlayTitle Method </summary>
        /// <param name="title">
        /// [in] parameter title </param>
        [DispId(42)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void PlayTitle([In()] int title);
        
        /// <summary>
        /// ReplayChapter Method </summary>
        [DispId(43)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ReplayChapter();
        
        /// <summary>
        /// Stop Method </summary>
        [DispId(44)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Stop();
        
        /// <summary>
        /// ActivateAtPosition Method </summary>
        /// <param name="x">
        /// [in] parameter x </param>
        /// <param name="y">
        /// [in] parameter y </param>
        [DispId(45)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ActivateAtPosition([In()] int x, [In()] int y);
        
        /// <summary>
        /// ActivateButton Method </summary>
        [DispId(46)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ActivateButton();
        
        /// <summary>
        /// Resume Method </summary>
        [DispId(47)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Resume();
        
        /// <summary>
        /// ReturnFromSubmenu Method </summary>
        [DispId(48)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ReturnFromSubmenu();
        
        /// <summary>
        /// SelectAtPosition Method </summary>
        /// <param name="x">
        /// [in] parameter x </param>
        /// <param name="y">
        /// [in] parameter y </param>
        [DispId(49)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SelectAtPosition([In()] int x, [In()] int y);
        
        /// <summary>
        /// SelectAndActivateButton Method </summary>
        /// <param name="button">
        /// [in] parameter button </param>
        [DispId(50)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SelectAndActivateButton([In()] int button);
        
        /// <summary>
        /// SelectButton Method </summary>
        /// <param name="button">
        /// [in] parameter button </param>
        [DispId(51)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SelectButton([In()] int button);
        
        /// <summary>
        /// SelectRelativeButton Method </summary>
        /// <param name="dir">
        /// [in] parameter dir </param>
        [DispId(52)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SelectRelativeButton([In()] int dir);
        
        /// <summary>
        /// ShowMenu Method </summary>
        /// <param name="menu">
        /// [in] parameter menu </param>
        [DispId(53)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ShowMenu([In()] int menu);
        
        /// <summary>
        /// StillOff Method </summary>
        [DispId(54)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void StillOff();
        
        /// <summary>
        /// SelectDefaultAudioLanguage Method </summary>
        /// <param name="Language">
        /// [in] parameter Language </param>
        /// <param name="ext">
        /// [in] parameter ext </param>
        [DispId(55)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SelectDefaultAudioLanguage([In()] int Language, [In()] int ext);
        
        /// <summary>
        /// SelectDefaultSubpictureLanguage Method </summary>
        /// <param name="Language">
        /// [in] parameter Language </param>
        /// <param name="ext">
        /// [in] parameter ext </param>
        [DispId(56)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SelectDefaultSubpictureLanguage([In()] int Language, [In()] int ext);
        
        /// <summary>
        /// GetGPRM Method </summary>
        /// <param name="Index">
        /// [in] parameter Index </param>
        /// <returns>
        /// Return type: int</returns> 
        [DispId(65)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetGPRM([In()] int Index);
        
        /// <summary>
        /// GetSPRM Method </summary>
        /// <param name="Index">
        /// [in] parameter Index </param>
        /// <returns>
        /// Return type: int</returns> 
        [DispId(66)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetSPRM([In()] int Index);
        
        /// <summary>
        /// SetGPRM Method </summary>
        /// <param name="Index">
        /// [in] parameter Index </param>
        /// <param name="newVal">
        /// [in] parameter newVal </param>
        [DispId(67)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetGPRM([In()] int Index, [In()] int newVal);
        
        /// <summary>
        /// GetDVDTextLanguageLCID Method </summary>
        /// <param name="Index">
        /// [in] parameter Index </param>
        /// <returns>
        /// Return type: int</returns> 
        [DispId(69)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetDVDTextLanguageLCID([In()] int Index);
        
        /// <summary>
        /// GetDVDTextNumberOfStrings Method </summary>
        /// <param name="Index">
        /// [in] parameter Index </param>
        /// <returns>
        /// Return type: int</returns> 
        [DispId(71)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetDVDTextNumberOfStrings([In()] int Index);
        
        /// <summary>
        /// GetDVDTextString Method </summary>
        /// <param name="langindex">
        /// [in] parameter langindex </param>
        /// <param name="strindex">
        /// [in] parameter strindex </param>
        /// <returns>
        /// Return type: string</returns> 
        [DispId(72)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetDVDTextString([In()] int langindex, [In()] int strindex);
        
        /// <summary>
        /// GetDVDTextStringType Method </summary>
        /// <param name="langindex">
        /// [in] parameter langindex </param>
        /// <param name="strindex">
        /// [in] parameter strindex </param>
        /// <returns>
        /// Return type: int</returns> 
        [DispId(73)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int GetDVDTextStringType([In()] int langindex, [In()] int strindex);
        
        /// <summary>
        /// SelectParentalCountry Method </summary>
        /// <param name="country">
        /// [in] parameter country </param>
        /// <param name="username">
        /// [in] parameter username </param>
        /// <param name="password">
        /// [in] parameter password </param>
        [DispId(74)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SelectParentalCountry([In()] int country, [In(), MarshalAs(UnmanagedType.BStr)] string username, [In(), MarshalAs(UnmanagedType.BStr)] string password);
        
        /// <summary>
        /// SelectParentalLevel Method </summary>
        /// <param name="level">
        /// [in] parameter level </param>
        /// <param name="username">
        /// [in] parameter username </param>
        /// <param name="password">
        /// [in] parameter password </param>
        [DispId(75)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SelectParentalLevel([In()] int level, [In(), MarshalAs(UnmanagedType.BStr)] string username, [In(), MarshalAs(UnmanagedType.BStr)] string password);
        
        /// <summary>
        /// AcceptParentalLevelChange Method </summary>
        /// <param name="accept">
        /// [in] parameter accept </param>
        [DispId(76)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AcceptParentalLevelChange([In()] bool accept);
        
        /// <summary>
        /// NotifyParentalLevelChange Method </summary>
        /// <param name="notify">
        /// [in] parameter notify </param>
        [DispId(77)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void NotifyParentalLevelChange([In()] bool notify);
        
        /// <summary>
        /// ChangeDVDRegion Method </summary>
        /// <param name="hWnd">
        /// [in] parameter hWnd </param>
        [DispId(79)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ChangeDVDRegion([In()] int hWnd);
    }
    
    /// <summary>
    /// IltmmDVDSource Interface </summary>
    [ComImport()]
    [TypeLibType(((System.Int16)(4160)))]
    [Guid("001610A6-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    public interface IltmmDVDSource
    {
        
        /// <summary>
        /// GetTitle Method </summary>
        /// <param name="Index">
        /// [in] parameter Index </param>
        /// <returns>
        /// Return type: LTMMLib.ltmmDVDTitle</returns> 
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ltmmDVDTitle GetTitle([In()] int Index);
    }
    
    /// <summary>
    /// IltmmDVDTitle Interface </summary>
    [ComImport()]
    [TypeLibType(((System.Int16)(4160)))]
    [Guid("001610A8-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    public interface IltmmDVDTitle
    {
        
        /// <summary>
        /// GetChapter Method </summary>
        /// <param name="Index">
        /// [in] parameter Index </param>
        /// <returns>
        /// Return type: LTMMLib.ltmmDVDChapter</returns> 
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ltmmDVDChapter GetChapter([In()] int Index);
        
        /// <summary>
        /// GetAudioStream Method </summary>
        /// <param name="Index">
        /// [in] parameter Index </param>
        /// <returns>
        /// Return type: LTMMLib.ltmmDVDAudioStream</returns> 
        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ltmmDVDAudioStream GetAudioStream([In()] int Index);
        
        /// <summary>
        /// GetSubpictureStream Method </summary>
        /// <param name="Index">
        /// [in] parameter Index </param>
        /// <returns>
        /// Return type: LTMMLib.ltmmDVDSubpictureStream</returns> 
        [DispId(9)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ltmmDVDSubpictureStream GetSubpictureStream([In()] int Index);
    }
    
    /// <summary>
    /// IltmmDevices Interface </summary>
    [ComImport()]
    [TypeLibType(((System.Int16)(4160)))]
    [Guid("00161006-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    public interface IltmmDevices
    {
        
        /// <summary>
        /// Item Method </summary>
        /// <param name="Index">
        /// [in] parameter Index </param>
        /// <returns>
        /// Return type: LTMMLib.ltmmDevice</returns> 
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ltmmDevice Item([In()] int Index);
        
        /// <summary>
        /// Find Method </summary>
        /// <param name="Name">
        /// [in] parameter Name </param>
        /// <returns>
        /// Return type: int</returns> 
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        int Find([In(), MarshalAs(UnmanagedType.BStr)] string Name);
        
        /// <summary>
        /// Refresh Method </summary>
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Refresh();
        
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
    /// IltmmMediaInfo Interface </summary>
    [ComImport()]
    [TypeLibType(((System.Int16)(4160)))]
    [Guid("0016108E-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    public interface IltmmMediaInfo : IltmmMediaInfo1
    {
        
        /// <summary>
        /// ResetSource Method </summary>
        [DispId(29)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ResetSource();
    }
    
    /// <summary>
    /// IltmmMediaInfo1 Interface </summary>
    [ComImport()]
    [TypeLibType(((System.Int16)(4160)))]
    [Guid("0016106D-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    public interface IltmmMediaInfo1
    {
        
        /// <summary>
        /// ResetSource Method </summary>
        [DispId(29)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ResetSource();
    }
    
    /// <summary>
    /// IltmmMediaSampleDisp Interface </summary>
    [ComImport()]
    [TypeLibType(((System.Int16)(4160)))]
    [Guid("0016100C-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    public interface IltmmMediaSampleDisp
    {
        
        /// <summary>
        /// GetMediaType Method </summary>
        /// <returns>
        /// Return type: LTMMLib.ltmmMediaType</returns> 
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Interface)]
        ltmmMediaType GetMediaType();
        
        /// <summary>
        /// SetMediaType Method </summary>
        /// <param name="MediaType">
        /// [in] parameter MediaType </param>
        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetMediaType([In(), MarshalAs(UnmanagedType.Interface)] ltmmMediaType MediaType);
        
        /// <summary>
        /// SetData Method </summary>
        /// <param name="DataSize">
        /// [in] parameter DataSize </param>
        /// <param name="Data">
        /// [in] parameter Data </param>
        [DispId(8)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetData([In()] int DataSize, [In(), MarshalAs(UnmanagedType.Struct)] object Data);
        
        /// <summary>
        /// GetData Method </summary>
        /// <param name="DataSize">
        /// [in] parameter DataSize </param>
        /// <returns>
        /// Return type: object</returns> 
        [DispId(9)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object GetData([In()] int DataSize);
        
        /// <summary>
        /// SetTime Method </summary>
        /// <param name="TimeStartHi">
        /// [in] parameter TimeStartHi </param>
        /// <param name="TimeStartLo">
        /// [in] parameter TimeStartLo </param>
        /// <param name="TimeStopHi">
        /// [in] parameter TimeStopHi </param>
        /// <param name="TimeStopLo">
        /// [in] parameter TimeStopLo </param>
        [DispId(10)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetTime([In()] int TimeStartHi, [In()] int TimeStartLo, [In()] int TimeStopHi, [In()] int TimeStopLo);
        
        /// <summary>
        /// GetTime Method </summary>
        /// <param name="TimeStartHi">
        /// [out] parameter TimeStartHi </param>
        /// <param name="TimeStartLo">
        /// [out] parameter TimeStartLo </param>
        /// <param name="TimeStopHi">
        /// [out] parameter TimeStopHi </param>
        /// <param name="TimeStopLo">
        /// [out] parameter TimeStopLo </param>
        [DispId(11)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetTime(out int TimeStartHi, out int TimeStartLo, out int TimeStopHi, out int TimeStopLo);
        
        /// <summary>
        /// SetMediaTime Method </summary>
        /// <param name="TimeStartHi">
        /// [in] parameter TimeStartHi </param>
        /// <param name="TimeStartLo">
        /// [in] parameter TimeStartLo </param>
        /// <param name="TimeStopHi">
        /// [in] parameter TimeStopHi </param>
        /// <param name="TimeStopLo">
        /// [in] parameter TimeStopLo </param>
        [DispId(12)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetMediaTime([In()] int TimeStartHi, [In()] int TimeStartLo, [In()] int TimeStopHi, [In()] int TimeStopLo);
        
        /// <summary>
        /// GetMediaTime Method </summary>
        /// <param name="TimeStartHi">
        /// [out] parameter TimeStartHi </param>
        /// <param name="TimeStartLo">
        /// [out] parameter TimeStartLo </param>
        /// <param name="TimeStopHi">
        /// [out] parameter TimeStopHi </param>
        /// <param name="TimeStopLo">
        /// [out] parameter TimeStopLo </param>
        [DispId(13)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetMediaTime(out int TimeStartHi, out int TimeStartLo, out int TimeStopHi, out int TimeStopLo);
        
        /// <summary>
        /// ResetTime Method </summary>
        [DispId(14)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ResetTime();
        
        /// <summary>
        /// ResetMediaTime Method </summary>
        [DispId(15)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ResetMediaTime();
    }
}
