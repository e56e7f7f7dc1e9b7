/*
 * Declares how callers subscribe to the control's dispatch events: one pair of methods per event,
 * where add_ attaches a delegate of the matching signature and remove_ detaches one. The event
 * provider implements it. Each add gets its own native sink and cookie, and a remove matches by
 * delegate equality, so callers must pass an equal delegate to detach. The pairs run in reverse
 * DispId order, from ConnectionEventAlt down to CopyInfo. That order has no effect on dispatch,
 * which goes by DispId in the sink interface.
 */
namespace SymeNo
{
    /// <summary>
    /// The event side of the control as its provider offers it: one add_ and one remove_ method
    /// for each event of _DTalleraCETPxEvents.
    /// </summary>
    public interface _DTalleraCETPxEvents_Event
    {
        /// <summary>
        /// A handler added here receives only DispId 22 events, and one added through
        /// add_ConnectionEvent receives only DispId 21, even though both take the same arguments.
        /// </summary>
        void add_ConnectionEventAlt(_DTalleraCETPxEvents_ConnectionEventAltEventHandler Handler);
        void remove_ConnectionEventAlt(_DTalleraCETPxEvents_ConnectionEventAltEventHandler Handler);
        void add_ConnectionEvent(_DTalleraCETPxEvents_ConnectionEventEventHandler Handler);
        void remove_ConnectionEvent(_DTalleraCETPxEvents_ConnectionEventEventHandler Handler);
        /// <summary>
        /// The touch pairs take handlers whose arguments are an id and a file name, plus a trailing
        /// status int for the post event.
        /// </summary>
        void add_PostFileTouch(_DTalleraCETPxEvents_PostFileTouchEventHandler Handler);
        void remove_PostFileTouch(_DTalleraCETPxEvents_PostFileTouchEventHandler Handler);
        void add_PreFileTouch(_DTalleraCETPxEvents_PreFileTouchEventHandler Handler);
        void remove_PreFileTouch(_DTalleraCETPxEvents_PreFileTouchEventHandler Handler);
        void add_TouchInfo(_DTalleraCETPxEvents_TouchInfoEventHandler Handler);
        void remove_TouchInfo(_DTalleraCETPxEvents_TouchInfoEventHandler Handler);
        void add_DeleteInfo(_DTalleraCETPxEvents_DeleteInfoEventHandler Handler);
        void remove_DeleteInfo(_DTalleraCETPxEvents_DeleteInfoEventHandler Handler);
        /// <summary>
        /// The pre pairs, through PreFileCopy, take handlers with no status argument. The post
        /// pairs after them take one as the last int.
        /// </summary>
        void add_PreFilePush(_DTalleraCETPxEvents_PreFilePushEventHandler Handler);
        void remove_PreFilePush(_DTalleraCETPxEvents_PreFilePushEventHandler Handler);
        void add_PreFilePull(_DTalleraCETPxEvents_PreFilePullEventHandler Handler);
        void remove_PreFilePull(_DTalleraCETPxEvents_PreFilePullEventHandler Handler);
        void add_PreFileMove(_DTalleraCETPxEvents_PreFileMoveEventHandler Handler);
        void remove_PreFileMove(_DTalleraCETPxEvents_PreFileMoveEventHandler Handler);
        void add_PreFileDelete(_DTalleraCETPxEvents_PreFileDeleteEventHandler Handler);
        void remove_PreFileDelete(_DTalleraCETPxEvents_PreFileDeleteEventHandler Handler);
        void add_PreFileCopy(_DTalleraCETPxEvents_PreFileCopyEventHandler Handler);
        void remove_PreFileCopy(_DTalleraCETPxEvents_PreFileCopyEventHandler Handler);
        void add_PostFilePush(_DTalleraCETPxEvents_PostFilePushEventHandler Handler);
        void remove_PostFilePush(_DTalleraCETPxEvents_PostFilePushEventHandler Handler);
        void add_PostFilePull(_DTalleraCETPxEvents_PostFilePullEventHandler Handler);
        void remove_PostFilePull(_DTalleraCETPxEvents_PostFilePullEventHandler Handler);
        void add_PostFileMove(_DTalleraCETPxEvents_PostFileMoveEventHandler Handler);
        void remove_PostFileMove(_DTalleraCETPxEvents_PostFileMoveEventHandler Handler);
        void add_PostFileDelete(_DTalleraCETPxEvents_PostFileDeleteEventHandler Handler);
        void remove_PostFileDelete(_DTalleraCETPxEvents_PostFileDeleteEventHandler Handler);
        void add_PostFileCopy(_DTalleraCETPxEvents_PostFileCopyEventHandler Handler);
        void remove_PostFileCopy(_DTalleraCETPxEvents_PostFileCopyEventHandler Handler);
        void add_FilePushProgress(_DTalleraCETPxEvents_FilePushProgressEventHandler Handler);
        void remove_FilePushProgress(_DTalleraCETPxEvents_FilePushProgressEventHandler Handler);
        void add_PushInfo(_DTalleraCETPxEvents_PushInfoEventHandler Handler);
        void remove_PushInfo(_DTalleraCETPxEvents_PushInfoEventHandler Handler);
        void add_FilePullProgress(_DTalleraCETPxEvents_FilePullProgressEventHandler Handler);
        void remove_FilePullProgress(_DTalleraCETPxEvents_FilePullProgressEventHandler Handler);
        void add_PullInfo(_DTalleraCETPxEvents_PullInfoEventHandler Handler);
        void remove_PullInfo(_DTalleraCETPxEvents_PullInfoEventHandler Handler);
        void add_MoveInfo(_DTalleraCETPxEvents_MoveInfoEventHandler Handler);
        void remove_MoveInfo(_DTalleraCETPxEvents_MoveInfoEventHandler Handler);
        /// <summary>
        /// Each remove_ in the provider searches only its own event's delegate slot, so a handler
        /// subscribed to one event cannot detach a subscription to another.
        /// </summary>
        void add_CopyInfo(_DTalleraCETPxEvents_CopyInfoEventHandler Handler);
        void remove_CopyInfo(_DTalleraCETPxEvents_CopyInfoEventHandler Handler);
    }
}
