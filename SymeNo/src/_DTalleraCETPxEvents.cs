/*
 * Declares a dispatch-only COM event interface and one managed delegate for each of its 22
 * members, each delegate with the same parameter list. The members carry counts, ids, progress
 * values, source and destination names, sizes, status codes and connection messages. The
 * interface's GUID, DispIds and parameter types must match what the COM side sends. The delegates
 * give handlers a managed type with the same arguments. Nothing here holds state; the types only
 * fix the calling contract.
 */
namespace SymeNo
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;


    /// <summary>
    /// The GUID is how COM identifies this interface, and InterfaceIsIDispatch makes every call
    /// arrive through IDispatch::Invoke, matched by DispId rather than by vtable slot. Reordering
    /// members therefore changes nothing, but changing a DispId or the GUID breaks the match with
    /// the sender.
    /// </summary>
    [ComImport(), GuidAttribute("8C1A7D55-1531-4221-85EB-D316B6684A0B"), InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch), TypeLibTypeAttribute(TypeLibTypeFlags.FDispatchable)]
    public interface _DTalleraCETPxEvents
    {

        /// <summary>
        /// PreserveSig with InternalCall means there is no managed body and the signature is used
        /// as written, with no HRESULT rewriting. Every member below repeats this pair.
        /// </summary>
        [DispId(1)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void CopyInfo(int fileCount);

        /// <summary>
        /// The move, copy and delete counts are named fileCount, while pull, push and touch counts
        /// are named count; all are plain ints passed through unchanged.
        /// </summary>
        [DispId(2)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MoveInfo(int fileCount);

        [DispId(3)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void PullInfo(int count);

        /// <summary>
        /// Progress arrives as two ints, an id and a progress value. This declaration sets no range
        /// for either.
        /// </summary>
        [DispId(4)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void FilePullProgress(int id, int progress);

        [DispId(5)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void PushInfo(int count);

        [DispId(6)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void FilePushProgress(int id, int progress);

        /// <summary>
        /// Each Post member takes the same arguments as its Pre counterpart plus a trailing int
        /// status. Size is a double, so values beyond the int range still fit.
        /// </summary>
        [DispId(7)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void PostFileCopy(int id, [MarshalAs(UnmanagedType.BStr)] string sourceFile, [MarshalAs(UnmanagedType.BStr)] string destFile, double size, int status);

        /// <summary>
        /// Delete events carry one filename instead of a source and destination pair, so their Pre
        /// and Post members have fewer arguments than copy or move.
        /// </summary>
        [DispId(8)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void PostFileDelete(int id, [MarshalAs(UnmanagedType.BStr)] string filename, double size, int status);

        [DispId(9)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void PostFileMove(int id, [MarshalAs(UnmanagedType.BStr)] string sourceFile, [MarshalAs(UnmanagedType.BStr)] string destFile, double size, int status);

        /// <summary>
        /// Pull and push use the same five-argument shape as copy and move, which keeps the
        /// delegate signatures interchangeable in form but not in type.
        /// </summary>
        [DispId(10)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void PostFilePull(int id, [MarshalAs(UnmanagedType.BStr)] string sourceFile, [MarshalAs(UnmanagedType.BStr)] string destFile, double size, int status);

        [DispId(11)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void PostFilePush(int id, [MarshalAs(UnmanagedType.BStr)] string sourceFile, [MarshalAs(UnmanagedType.BStr)] string destFile, double size, int status);

        /// <summary>
        /// Pre members omit the status argument. DispIds 12 to 16 follow the Post group 7 to 11 in
        /// the same operation order: copy, delete, move, pull, push.
        /// </summary>
        [DispId(12)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void PreFileCopy(int id, [MarshalAs(UnmanagedType.BStr)] string sourceFile, [MarshalAs(UnmanagedType.BStr)] string destFile, double size);

        [DispId(13)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void PreFileDelete(int id, [MarshalAs(UnmanagedType.BStr)] string filename, double size);

        [DispId(14)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void PreFileMove(int id, [MarshalAs(UnmanagedType.BStr)] string sourceFile, [MarshalAs(UnmanagedType.BStr)] string destFile, double size);

        [DispId(15)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void PreFilePull(int id, [MarshalAs(UnmanagedType.BStr)] string sourceFile, [MarshalAs(UnmanagedType.BStr)] string destFile, double size);

        [DispId(16)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void PreFilePush(int id, [MarshalAs(UnmanagedType.BStr)] string sourceFile, [MarshalAs(UnmanagedType.BStr)] string destFile, double size);

        /// <summary>
        /// DispId 17 sits apart from the other count members 1, 2, 3 and 5, so the numbering does
        /// not follow operation groups.
        /// </summary>
        [DispId(17)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void DeleteInfo(int fileCount);

        [DispId(18)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void TouchInfo(int count);

        /// <summary>
        /// Touch events carry only an id and a file name, with no size, unlike the other Pre and
        /// Post pairs.
        /// </summary>
        [DispId(19)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void PreFileTouch(int id, [MarshalAs(UnmanagedType.BStr)] string file);

        /// <summary>
        /// PostFileTouch adds the int status after the file name, the same way the other Post
        /// members extend their Pre members.
        /// </summary>
        [DispId(20)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void PostFileTouch(int id, [MarshalAs(UnmanagedType.BStr)] string file, int status);

        /// <summary>
        /// ConnectionEvent and ConnectionEventAlt have identical signatures; only DispId 21 versus
        /// 22 decides which one a call reaches.
        /// </summary>
        [DispId(21)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ConnectionEvent(int eventType, [MarshalAs(UnmanagedType.BStr)] string message);

        /// <summary>
        /// The BStr arguments are marshaled into managed strings on each call, so a handler
        /// receives a new string for every event.
        /// </summary>
        [DispId(22)]
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ConnectionEventAlt(int eventType, [MarshalAs(UnmanagedType.BStr)] string eventMsg);
    }

    /// <summary>
    /// ComVisible(false) keeps these helper delegates off the COM side, since only the managed
    /// event wrappers use them.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void _DTalleraCETPxEvents_CopyInfoEventHandler(int fileCount);

    [ComVisibleAttribute(false)]
    public delegate void _DTalleraCETPxEvents_MoveInfoEventHandler(int fileCount);

    [ComVisibleAttribute(false)]
    public delegate void _DTalleraCETPxEvents_PullInfoEventHandler(int count);

    [ComVisibleAttribute(false)]
    public delegate void _DTalleraCETPxEvents_FilePullProgressEventHandler(int id, int progress);

    [ComVisibleAttribute(false)]
    public delegate void _DTalleraCETPxEvents_PushInfoEventHandler(int count);

    [ComVisibleAttribute(false)]
    public delegate void _DTalleraCETPxEvents_FilePushProgressEventHandler(int id, int progress);

    /// <summary>
    /// Each delegate repeats the parameter list and BStr attributes of the interface member with
    /// the same suffix name. Changing one without the other lets the two drift apart, and a handler
    /// built for the delegate would no longer fit the event.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void _DTalleraCETPxEvents_PostFileCopyEventHandler(int id, [MarshalAs(UnmanagedType.BStr)] string sourceFile, [MarshalAs(UnmanagedType.BStr)] string destFile, double size, int status);

    [ComVisibleAttribute(false)]
    public delegate void _DTalleraCETPxEvents_PostFileDeleteEventHandler(int id, [MarshalAs(UnmanagedType.BStr)] string filename, double size, int status);

    [ComVisibleAttribute(false)]
    public delegate void _DTalleraCETPxEvents_PostFileMoveEventHandler(int id, [MarshalAs(UnmanagedType.BStr)] string sourceFile, [MarshalAs(UnmanagedType.BStr)] string destFile, double size, int status);

    [ComVisibleAttribute(false)]
    public delegate void _DTalleraCETPxEvents_PostFilePullEventHandler(int id, [MarshalAs(UnmanagedType.BStr)] string sourceFile, [MarshalAs(UnmanagedType.BStr)] string destFile, double size, int status);

    [ComVisibleAttribute(false)]
    public delegate void _DTalleraCETPxEvents_PostFilePushEventHandler(int id, [MarshalAs(UnmanagedType.BStr)] string sourceFile, [MarshalAs(UnmanagedType.BStr)] string destFile, double size, int status);

    /// <summary>
    /// The Pre delegates end at size with no status, matching DispIds 12 to 16.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void _DTalleraCETPxEvents_PreFileCopyEventHandler(int id, [MarshalAs(UnmanagedType.BStr)] string sourceFile, [MarshalAs(UnmanagedType.BStr)] string destFile, double size);

    [ComVisibleAttribute(false)]
    public delegate void _DTalleraCETPxEvents_PreFileDeleteEventHandler(int id, [MarshalAs(UnmanagedType.BStr)] string filename, double size);

    [ComVisibleAttribute(false)]
    public delegate void _DTalleraCETPxEvents_PreFileMoveEventHandler(int id, [MarshalAs(UnmanagedType.BStr)] string sourceFile, [MarshalAs(UnmanagedType.BStr)] string destFile, double size);

    [ComVisibleAttribute(false)]
    public delegate void _DTalleraCETPxEvents_PreFilePullEventHandler(int id, [MarshalAs(UnmanagedType.BStr)] string sourceFile, [MarshalAs(UnmanagedType.BStr)] string destFile, double size);

    [ComVisibleAttribute(false)]
    public delegate void _DTalleraCETPxEvents_PreFilePushEventHandler(int id, [MarshalAs(UnmanagedType.BStr)] string sourceFile, [MarshalAs(UnmanagedType.BStr)] string destFile, double size);

    /// <summary>
    /// DeleteInfo keeps the fileCount name from the interface, and TouchInfo keeps count, so the
    /// delegate parameters read the same as the members they mirror.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void _DTalleraCETPxEvents_DeleteInfoEventHandler(int fileCount);

    [ComVisibleAttribute(false)]
    public delegate void _DTalleraCETPxEvents_TouchInfoEventHandler(int count);

    /// <summary>
    /// The touch delegates carry a single file string, matching DispIds 19 and 20.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void _DTalleraCETPxEvents_PreFileTouchEventHandler(int id, [MarshalAs(UnmanagedType.BStr)] string file);

    [ComVisibleAttribute(false)]
    public delegate void _DTalleraCETPxEvents_PostFileTouchEventHandler(int id, [MarshalAs(UnmanagedType.BStr)] string file, int status);

    /// <summary>
    /// The two connection delegates differ only in the name of their string parameter; the types
    /// are still distinct, so one cannot be assigned to the other.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void _DTalleraCETPxEvents_ConnectionEventEventHandler(int eventType, [MarshalAs(UnmanagedType.BStr)] string message);

    [ComVisibleAttribute(false)]
    public delegate void _DTalleraCETPxEvents_ConnectionEventAltEventHandler(int eventType, [MarshalAs(UnmanagedType.BStr)] string eventMsg);
}
