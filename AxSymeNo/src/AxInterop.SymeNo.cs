/*
 * Turns each callback of the SymeNo._DTalleraCETPxEvents interface into a raise on an
 * AxTalleraCETPx instance. AxTalleraCETPxEventMulticaster implements that interface. Each of its
 * methods packs its arguments into the matching event class below. It then hands that object, with
 * the parent as sender, to the parent's RaiseOn method of the same name. The event classes are
 * plain holders whose public fields are set in the constructor, and each delegate pairs one of
 * them with an object sender so handlers are typed per event. The parent must be supplied when the
 * multicaster is built, because every callback goes through it.
 */
namespace AxSymeNo {
    
    
    /// <summary>
    ///_DTalleraCETPxEvents_ConnectionEventAltEvent
    ///</summary>
    public class _DTalleraCETPxEvents_ConnectionEventAltEvent {
        
        /// <summary>
        /// Holds the first argument of the ConnectionEventAlt callback exactly as received. The
        /// constructor does no range check, so any int, including zero or a negative value, reaches
        /// handlers unchanged. The field is public and writable, so a handler can still change it
        /// after the multicaster has built the object.
        /// </summary>
        public int eventType;

        /// <summary>
        /// Named eventMsg here but message in the ConnectionEventEvent class, so code that handles
        /// both connection events must read different field names. A null passed to the constructor
        /// is stored as null.
        /// </summary>
        public string  eventMsg;

        /// <summary>
        ///Constructor
        ///</summary>
        public _DTalleraCETPxEvents_ConnectionEventAltEvent (int eventType,string  eventMsg) {
            // The this prefix is needed because the parameters shadow the fields of the same name.
            // Without it the parameter would be assigned to itself and the field would keep its
            // default of 0 or null.
            this.eventType= eventType;
            this.eventMsg= eventMsg;
        }
    }

    /// <summary>
    ///_DTalleraCETPxEvents_ConnectionEventEvent
    ///</summary>
    public class _DTalleraCETPxEvents_ConnectionEventEvent {
        
        /// <summary>
        /// Same shape as the Alt variant, an int and a string, yet a separate class with its own
        /// delegate, so a handler typed for one connection event cannot be attached to the other.
        /// </summary>
        public int eventType;

        /// <summary>
        /// Stored as given, with no trimming or null check.
        /// </summary>
        public string  message;

        /// <summary>
        ///Constructor
        ///</summary>
        public _DTalleraCETPxEvents_ConnectionEventEvent (int eventType,string  message) {
            this.eventType= eventType;
            this.message= message;
        }
    }

    /// <summary>
    ///_DTalleraCETPxEvents_PostFileTouchEvent
    ///</summary>
    public class _DTalleraCETPxEvents_PostFileTouchEvent {
        
        /// <summary>
        /// Arguments arrive from PostFileTouch in the order id, file, status. Both ints sit on
        /// either side of the string, so swapping id and status at a call site would still compile.
        /// </summary>
        public int id;

        public string  file;

        /// <summary>
        /// Status appears only in the Post event classes; the Pre classes carry none. Unlike the
        /// other Post classes, the touch pair has no size field at all.
        /// </summary>
        public int status;

        /// <summary>
        ///Constructor
        ///</summary>
        public _DTalleraCETPxEvents_PostFileTouchEvent (int id,string  file,int status) {
            this.id= id;
            this.file= file;
            this.status= status;
        }
    }

    /// <summary>
    ///_DTalleraCETPxEvents_PreFileTouchEvent
    ///</summary>
    public class _DTalleraCETPxEvents_PreFileTouchEvent {
        
        /// <summary>
        /// Counterpart of PostFileTouchEvent, with the same id and file but no status.
        /// </summary>
        public int id;

        public string  file;

        /// <summary>
        ///Constructor
        ///</summary>
        public _DTalleraCETPxEvents_PreFileTouchEvent (int id,string  file) {
            this.id= id;
            this.file= file;
        }
    }

    /// <summary>
    ///_DTalleraCETPxEvents_TouchInfoEvent
    ///</summary>
    public class _DTalleraCETPxEvents_TouchInfoEvent {
        
        /// <summary>
        /// The touch, push and pull info classes name their single int count, while delete, move
        /// and copy name it fileCount. Code that reads these objects generically must use the right
        /// name for each class.
        /// </summary>
        public int count;

        /// <summary>
        ///Constructor
        ///</summary>
        public _DTalleraCETPxEvents_TouchInfoEvent (int count)
        {
            this.count= count;
        }
    }

    /// <summary>
    ///_DTalleraCETPxEvents_DeleteInfoEvent
    ///</summary>
    public class _DTalleraCETPxEvents_DeleteInfoEvent {
        
        /// <summary>
        /// Kept as the int passed in, with no check that it is non-negative.
        /// </summary>
        public int fileCount;

        /// <summary>
        ///Constructor
        ///</summary>
        public _DTalleraCETPxEvents_DeleteInfoEvent (int fileCount)
        {
            this.fileCount= fileCount;
        }
    }

    /// <summary>
    ///_DTalleraCETPxEvents_PreFilePushEvent
    ///</summary>
    public class _DTalleraCETPxEvents_PreFilePushEvent {
        
        /// <summary>
        /// PreFilePush, PreFilePull, PreFileMove and PreFileCopy share the same four fields: id,
        /// sourceFile, destFile and size. They differ only in class type, which is what lets each
        /// get its own delegate.
        /// </summary>
        public int id;

        public string  sourceFile;

        public string  destFile;

        /// <summary>
        /// Size is a double rather than an int. A value such as 3.5e9 therefore fits without
        /// overflow, where int stops at 2147483647. Handlers that need a whole number must convert
        /// it themselves.
        /// </summary>
        public double size;

        /// <summary>
        ///Constructor
        ///</summary>
        public _DTalleraCETPxEvents_PreFilePushEvent (int id,string  sourceFile,string  destFile,double size) {
            this.id= id;
            this.sourceFile= sourceFile;
            this.destFile= destFile;
            this.size= size;
        }
    }

    /// <summary>
    ///_DTalleraCETPxEvents_PreFilePullEvent
    ///</summary>
    public class _DTalleraCETPxEvents_PreFilePullEvent {
        
        /// <summary>
        /// Same field set as the push class; the pull direction is expressed only by the class
        /// type.
        /// </summary>
        public int id;

        public string  sourceFile;

        public string  destFile;

        /// <summary>
        /// Double, like the other size fields, with no check for negative values.
        /// </summary>
        public double size;

        /// <summary>
        ///Constructor
        ///</summary>
        public _DTalleraCETPxEvents_PreFilePullEvent (int id,string  sourceFile,string  destFile,double size) {
            this.id= id;
            this.sourceFile= sourceFile;
            this.destFile= destFile;
            this.size= size;
        }
    }

    /// <summary>
    ///_DTalleraCETPxEvents_PreFileMoveEvent
    ///</summary>
    public class _DTalleraCETPxEvents_PreFileMoveEvent {
        
        /// <summary>
        /// Move carries both paths, so handlers can see where the file came from and where it is
        /// going.
        /// </summary>
        public int id;

        public string  sourceFile;

        public string  destFile;

        public double size;

        /// <summary>
        ///Constructor
        ///</summary>
        public _DTalleraCETPxEvents_PreFileMoveEvent (int id,string  sourceFile,string  destFile,double size) {
            this.id= id;
            this.sourceFile= sourceFile;
            this.destFile= destFile;
            this.size= size;
        }
    }

    /// <summary>
    ///_DTalleraCETPxEvents_PreFileDeleteEvent
    ///</summary>
    public class _DTalleraCETPxEvents_PreFileDeleteEvent {
        
        /// <summary>
        /// Delete has a single filename instead of a source and destination pair, so its
        /// constructor takes three arguments, not four.
        /// </summary>
        public int id;

        public string  filename;

        /// <summary>
        /// Stored without validation, like the other size fields.
        /// </summary>
        public double size;

        /// <summary>
        ///Constructor
        ///</summary>
        public _DTalleraCETPxEvents_PreFileDeleteEvent (int id,string  filename,double size)
        {
            this.id= id;
            this.filename= filename;
            this.size= size;
        }
    }

    /// <summary>
    ///_DTalleraCETPxEvents_PreFileCopyEvent
    ///</summary>
    public class _DTalleraCETPxEvents_PreFileCopyEvent {
        
        /// <summary>
        /// Copy uses the same four-field shape as push, pull and move.
        /// </summary>
        public int id;

        public string  sourceFile;

        public string  destFile;

        public double size;

        /// <summary>
        ///Constructor
        ///</summary>
        public _DTalleraCETPxEvents_PreFileCopyEvent (int id,string  sourceFile,string  destFile,double size) {
            this.id= id;
            this.sourceFile= sourceFile;
            this.destFile= destFile;
            this.size= size;
        }
    }

    /// <summary>
    ///_DTalleraCETPxEvents_PostFilePushEvent
    ///</summary>
    public class _DTalleraCETPxEvents_PostFilePushEvent {
        
        /// <summary>
        /// Each Post class repeats its Pre fields and adds status. The PostFilePush constructor
        /// therefore takes five arguments in the order id, sourceFile, destFile, size, status.
        /// </summary>
        public int id;

        public string  sourceFile;

        public string  destFile;

        public double size;

        /// <summary>
        /// Kept as the raw int passed in; no meaning is attached to particular values in this code.
        /// </summary>
        public int status;

        /// <summary>
        ///Constructor
        ///</summary>
        public _DTalleraCETPxEvents_PostFilePushEvent (int id,string  sourceFile,string  destFile,double size,int status) {
            this.id= id;
            this.sourceFile= sourceFile;
            this.destFile= destFile;
            this.size= size;
            this.status= status;
        }
    }

    /// <summary>
    ///_DTalleraCETPxEvents_PostFilePullEvent
    ///</summary>
    public class _DTalleraCETPxEvents_PostFilePullEvent {
        
        /// <summary>
        /// Mirrors PostFilePushEvent field for field; only the class type differs.
        /// </summary>
        public int id;

        public string  sourceFile;

        public string  destFile;

        public double size;

        public int status;

        /// <summary>
        ///Constructor
        ///</summary>
        public _DTalleraCETPxEvents_PostFilePullEvent (int id,string  sourceFile,string  destFile,double size,int status) {
            this.id= id;
            this.sourceFile= sourceFile;
            this.destFile= destFile;
            this.size= size;
            this.status= status;
        }
    }

    /// <summary>
    ///_DTalleraCETPxEvents_PostFileMoveEvent
    ///</summary>
    public class _DTalleraCETPxEvents_PostFileMoveEvent {
        
        /// <summary>
        /// Same five-field layout as the other two-path Post classes.
        /// </summary>
        public int id;

        public string  sourceFile;

        public string  destFile;

        public double size;

        public int status;

        /// <summary>
        ///Constructor
        ///</summary>
        public _DTalleraCETPxEvents_PostFileMoveEvent (int id,string  sourceFile,string  destFile,double size,int status) {
            this.id= id;
            this.sourceFile= sourceFile;
            this.destFile= destFile;
            this.size= size;
            this.status= status;
        }
    }

    /// <summary>
    ///_DTalleraCETPxEvents_PostFileDeleteEvent
    ///</summary>
    public class _DTalleraCETPxEvents_PostFileDeleteEvent {
        
        /// <summary>
        /// Four fields: the delete pair has one filename, so it lacks the destFile present in the
        /// copy, move, push and pull Post classes.
        /// </summary>
        public int id;

        public string  filename;

        public double size;

        /// <summary>
        /// Last constructor argument, after size, matching the order the multicaster passes.
        /// </summary>
        public int status;

        /// <summary>
        ///Constructor
        ///</summary>
        public _DTalleraCETPxEvents_PostFileDeleteEvent (int id,string  filename,double size,int status) {
            this.id= id;
            this.filename= filename;
            this.size= size;
            this.status= status;
        }
    }

    /// <summary>
    ///_DTalleraCETPxEvents_PostFileCopyEvent
    ///</summary>
    public class _DTalleraCETPxEvents_PostFileCopyEvent {
        
        /// <summary>
        /// Copy's Post class, with the same layout as push, pull and move.
        /// </summary>
        public int id;

        public string  sourceFile;

        public string  destFile;

        public double size;

        public int status;

        /// <summary>
        ///Constructor
        ///</summary>
        public _DTalleraCETPxEvents_PostFileCopyEvent (int id,string  sourceFile,string  destFile,double size,int status) {
            this.id= id;
            this.sourceFile= sourceFile;
            this.destFile= destFile;
            this.size= size;
            this.status= status;
        }
    }

    /// <summary>
    ///_DTalleraCETPxEvents_FilePushProgressEvent
    ///</summary>
    public class _DTalleraCETPxEvents_FilePushProgressEvent {
        
        /// <summary>
        /// Only id and progress travel with a progress callback, with no path or size.
        /// </summary>
        public int id;

        /// <summary>
        /// Stored as the int given, with no clamping to any range, so handlers receive whatever
        /// value the callback supplied.
        /// </summary>
        public int progress;

        /// <summary>
        ///Constructor
        ///</summary>
        public _DTalleraCETPxEvents_FilePushProgressEvent (int id,int progress) {
            this.id= id;
            this.progress= progress;
        }
    }

    /// <summary>
    ///_DTalleraCETPxEvents_PushInfoEvent
    ///</summary>
    public class _DTalleraCETPxEvents_PushInfoEvent {
        
        /// <summary>
        /// Single-count info class for push, named count like touch and pull.
        /// </summary>
        public int count;

        /// <summary>
        ///Constructor
        ///</summary>
        public _DTalleraCETPxEvents_PushInfoEvent (int count)
        {
            this.count= count;
        }
    }

    /// <summary>
    ///_DTalleraCETPxEvents_FilePullProgressEvent
    ///</summary>
    public class _DTalleraCETPxEvents_FilePullProgressEvent {
        
        /// <summary>
        /// Same two ints as the push progress class, in the same order.
        /// </summary>
        public int id;

        public int progress;

        /// <summary>
        ///Constructor
        ///</summary>
        public _DTalleraCETPxEvents_FilePullProgressEvent (int id,int progress) {
            this.id= id;
            this.progress= progress;
        }
    }

    /// <summary>
    ///_DTalleraCETPxEvents_PullInfoEvent
    ///</summary>
    public class _DTalleraCETPxEvents_PullInfoEvent {
        
        /// <summary>
        /// Named count, like the push and touch info classes.
        /// </summary>
        public int count;

        /// <summary>
        ///Constructor
        ///</summary>
        public _DTalleraCETPxEvents_PullInfoEvent (int count)
        {
            this.count= count;
        }
    }

    /// <summary>
    ///_DTalleraCETPxEvents_MoveInfoEvent
    ///</summary>
    public class _DTalleraCETPxEvents_MoveInfoEvent {
        
        /// <summary>
        /// Named fileCount, like the delete and copy info classes.
        /// </summary>
        public int fileCount;

        /// <summary>
        ///Constructor
        ///</summary>
        public _DTalleraCETPxEvents_MoveInfoEvent (int fileCount)
        {
            this.fileCount= fileCount;
        }
    }

    /// <summary>
    ///_DTalleraCETPxEvents_CopyInfoEvent
    ///</summary>
    public class _DTalleraCETPxEvents_CopyInfoEvent {
        
        /// <summary>
        /// The last of the info classes, named fileCount.
        /// </summary>
        public int fileCount;

        /// <summary>
        ///Constructor
        ///</summary>
        public _DTalleraCETPxEvents_CopyInfoEvent (int fileCount)
        {
            this.fileCount= fileCount;
        }
    }

    /// <summary>
    ///Delegate _DTalleraCETPxEvents_ConnectionEventAltEventHandler
    ///</summary>
    public delegate void _DTalleraCETPxEvents_ConnectionEventAltEventHandler(object sender, _DTalleraCETPxEvents_ConnectionEventAltEvent e);

    /// <summary>
    ///Delegate _DTalleraCETPxEvents_ConnectionEventEventHandler
    ///</summary>
    public delegate void _DTalleraCETPxEvents_ConnectionEventEventHandler(object sender, _DTalleraCETPxEvents_ConnectionEventEvent e);

    /// <summary>
    ///Delegate _DTalleraCETPxEvents_CopyInfoEventHandler
    ///</summary>
    public delegate void _DTalleraCETPxEvents_CopyInfoEventHandler(object sender, _DTalleraCETPxEvents_CopyInfoEvent e);

    /// <summary>
    ///Delegate _DTalleraCETPxEvents_DeleteInfoEventHandler
    ///</summary>
    public delegate void _DTalleraCETPxEvents_DeleteInfoEventHandler(object sender, _DTalleraCETPxEvents_DeleteInfoEvent e);

    /// <summary>
    ///Delegate _DTalleraCETPxEvents_FilePullProgressEventHandler
    ///</summary>
    public delegate void _DTalleraCETPxEvents_FilePullProgressEventHandler(object sender, _DTalleraCETPxEvents_FilePullProgressEvent e);

    /// <summary>
    ///Delegate _DTalleraCETPxEvents_FilePushProgressEventHandler
    ///</summary>
    public delegate void _DTalleraCETPxEvents_FilePushProgressEventHandler(object sender, _DTalleraCETPxEvents_FilePushProgressEvent e);

    /// <summary>
    ///Delegate _DTalleraCETPxEvents_MoveInfoEventHandler
    ///</summary>
    public delegate void _DTalleraCETPxEvents_MoveInfoEventHandler(object sender, _DTalleraCETPxEvents_MoveInfoEvent e);

    /// <summary>
    ///Delegate _DTalleraCETPxEvents_PostFileCopyEventHandler
    ///</summary>
    public delegate void _DTalleraCETPxEvents_PostFileCopyEventHandler(object sender, _DTalleraCETPxEvents_PostFileCopyEvent e);

    /// <summary>
    ///Delegate _DTalleraCETPxEvents_PostFileDeleteEventHandler
    ///</summary>
    public delegate void _DTalleraCETPxEvents_PostFileDeleteEventHandler(object sender, _DTalleraCETPxEvents_PostFileDeleteEvent e);

    /// <summary>
    ///Delegate _DTalleraCETPxEvents_PostFileMoveEventHandler
    ///</summary>
    public delegate void _DTalleraCETPxEvents_PostFileMoveEventHandler(object sender, _DTalleraCETPxEvents_PostFileMoveEvent e);

    /// <summary>
    ///Delegate _DTalleraCETPxEvents_PostFilePullEventHandler
    ///</summary>
    public delegate void _DTalleraCETPxEvents_PostFilePullEventHandler(object sender, _DTalleraCETPxEvents_PostFilePullEvent e);

    /// <summary>
    ///Delegate _DTalleraCETPxEvents_PostFilePushEventHandler
    ///</summary>
    public delegate void _DTalleraCETPxEvents_PostFilePushEventHandler(object sender, _DTalleraCETPxEvents_PostFilePushEvent e);

    /// <summary>
    ///Delegate _DTalleraCETPxEvents_PostFileTouchEventHandler
    ///</summary>
    public delegate void _DTalleraCETPxEvents_PostFileTouchEventHandler(object sender, _DTalleraCETPxEvents_PostFileTouchEvent e);

    /// <summary>
    ///Delegate _DTalleraCETPxEvents_PreFileCopyEventHandler
    ///</summary>
    public delegate void _DTalleraCETPxEvents_PreFileCopyEventHandler(object sender, _DTalleraCETPxEvents_PreFileCopyEvent e);

    /// <summary>
    ///Delegate _DTalleraCETPxEvents_PreFileDeleteEventHandler
    ///</summary>
    public delegate void _DTalleraCETPxEvents_PreFileDeleteEventHandler(object sender, _DTalleraCETPxEvents_PreFileDeleteEvent e);

    /// <summary>
    ///Delegate _DTalleraCETPxEvents_PreFileMoveEventHandler
    ///</summary>
    public delegate void _DTalleraCETPxEvents_PreFileMoveEventHandler(object sender, _DTalleraCETPxEvents_PreFileMoveEvent e);

    /// <summary>
    ///Delegate _DTalleraCETPxEvents_PreFilePullEventHandler
    ///</summary>
    public delegate void _DTalleraCETPxEvents_PreFilePullEventHandler(object sender, _DTalleraCETPxEvents_PreFilePullEvent e);

    /// <summary>
    ///Delegate _DTalleraCETPxEvents_PreFilePushEventHandler
    ///</summary>
    public delegate void _DTalleraCETPxEvents_PreFilePushEventHandler(object sender, _DTalleraCETPxEvents_PreFilePushEvent e);

    /// <summary>
    ///Delegate _DTalleraCETPxEvents_PreFileTouchEventHandler
    ///</summary>
    public delegate void _DTalleraCETPxEvents_PreFileTouchEventHandler(object sender, _DTalleraCETPxEvents_PreFileTouchEvent e);

    /// <summary>
    ///Delegate _DTalleraCETPxEvents_PullInfoEventHandler
    ///</summary>
    public delegate void _DTalleraCETPxEvents_PullInfoEventHandler(object sender, _DTalleraCETPxEvents_PullInfoEvent e);

    /// <summary>
    ///Delegate _DTalleraCETPxEvents_PushInfoEventHandler
    ///</summary>
    public delegate void _DTalleraCETPxEvents_PushInfoEventHandler(object sender, _DTalleraCETPxEvents_PushInfoEvent e);

    /// <summary>
    ///Delegate _DTalleraCETPxEvents_TouchInfoEventHandler
    ///</summary>
    public delegate void _DTalleraCETPxEvents_TouchInfoEventHandler(object sender, _DTalleraCETPxEvents_TouchInfoEvent e);


    /// <summary>
    /// _DTalleraCETPxEvents : TalleraCETPx Object
    /// </summary>
    public class AxTalleraCETPxEventMulticaster : SymeNo._DTalleraCETPxEvents
    {
	    
	    /// <summary>
	    /// The control that every callback is forwarded to. It is set only in the constructor, and
	    /// it is also passed as the sender, so handlers receive the AxTalleraCETPx rather than this
	    /// multicaster.
	    /// </summary>
	    private AxTalleraCETPx  parent;

        /// <summary>
        /// Accepts any reference. If parent is null, the first callback would throw
        /// NullReferenceException at its RaiseOn call rather than here.
        /// </summary>
        public AxTalleraCETPxEventMulticaster(AxTalleraCETPx parent) {
            this.parent = parent;
        }

        /// <summary>
        /// Every callback method is virtual, so a subclass can override one to change how it is
        /// forwarded. Each call builds a fresh event object, so two raises never share an instance.
        /// </summary>
        public virtual void ConnectionEventAlt (int eventType, string eventMsg) {
	        _DTalleraCETPxEvents_ConnectionEventAltEvent e = new _DTalleraCETPxEvents_ConnectionEventAltEvent(eventType, eventMsg);
            // Parent appears twice: once as the object whose RaiseOn method is called, and once as
            // the sender handed on to handlers.
            parent.RaiseOnConnectionEventAlt(parent, e);
        }
        
        /// <summary>
        /// Same pattern as the Alt callback: the message string goes into the message field.
        /// </summary>
        public virtual void ConnectionEvent (int eventType, string message) {
	        _DTalleraCETPxEvents_ConnectionEventEvent e = new _DTalleraCETPxEvents_ConnectionEventEvent(eventType, message);
            parent.RaiseOnConnectionEvent(parent, e);
        }
        
        /// <summary>
        /// Forwards id, file and status in the order received to the touch event class.
        /// </summary>
        public virtual void PostFileTouch (int id, string file, int status) {
	        _DTalleraCETPxEvents_PostFileTouchEvent e = new _DTalleraCETPxEvents_PostFileTouchEvent(id, file, status);
            parent.RaiseOnPostFileTouch(parent, e);
        }
        
        /// <summary>
        /// Forwards id and file only; no status exists at this point.
        /// </summary>
        public virtual void PreFileTouch (int id, string file) {
	        _DTalleraCETPxEvents_PreFileTouchEvent e = new _DTalleraCETPxEvents_PreFileTouchEvent(id, file);
            parent.RaiseOnPreFileTouch(parent, e);
        }
        
        /// <summary>
        /// Wraps the single count.
        /// </summary>
        public virtual void TouchInfo (int count) {
	        _DTalleraCETPxEvents_TouchInfoEvent e = new _DTalleraCETPxEvents_TouchInfoEvent(count);
            parent.RaiseOnTouchInfo(parent, e);
        }
        
        /// <summary>
        /// The int goes into the fileCount field, not count.
        /// </summary>
        public virtual void DeleteInfo (int fileCount) {
	        _DTalleraCETPxEvents_DeleteInfoEvent e = new _DTalleraCETPxEvents_DeleteInfoEvent(fileCount);
            parent.RaiseOnDeleteInfo(parent, e);
        }
        
        /// <summary>
        /// Builds the four-field push object; size stays a double throughout, so no narrowing
        /// happens on the way to handlers.
        /// </summary>
        public virtual void PreFilePush (int id, string sourceFile, string destFile, double size) {
	        _DTalleraCETPxEvents_PreFilePushEvent e = new _DTalleraCETPxEvents_PreFilePushEvent(id, sourceFile, destFile, size);
            parent.RaiseOnPreFilePush(parent, e);
        }
        
        /// <summary>
        /// Same four arguments as push, routed to RaiseOnPreFilePull.
        /// </summary>
        public virtual void PreFilePull (int id, string sourceFile, string destFile, double size) {
	        _DTalleraCETPxEvents_PreFilePullEvent e = new _DTalleraCETPxEvents_PreFilePullEvent(id, sourceFile, destFile, size);
            parent.RaiseOnPreFilePull(parent, e);
        }
        
        /// <summary>
        /// Move follows the same four-argument path as push and pull.
        /// </summary>
        public virtual void PreFileMove (int id, string sourceFile, string destFile, double size) {
	        _DTalleraCETPxEvents_PreFileMoveEvent e = new _DTalleraCETPxEvents_PreFileMoveEvent(id, sourceFile, destFile, size);
            parent.RaiseOnPreFileMove(parent, e);
        }
        
        /// <summary>
        /// Three arguments, because delete has a single filename instead of two paths.
        /// </summary>
        public virtual void PreFileDelete (int id, string filename, double size) {
	        _DTalleraCETPxEvents_PreFileDeleteEvent e = new _DTalleraCETPxEvents_PreFileDeleteEvent(id, filename, size);
            parent.RaiseOnPreFileDelete(parent, e);
        }
        
        /// <summary>
        /// Copy's Pre callback, routed to RaiseOnPreFileCopy.
        /// </summary>
        public virtual void PreFileCopy (int id, string sourceFile, string destFile, double size) {
	        _DTalleraCETPxEvents_PreFileCopyEvent e = new _DTalleraCETPxEvents_PreFileCopyEvent(id, sourceFile, destFile, size);
            parent.RaiseOnPreFileCopy(parent, e);
        }
        
        /// <summary>
        /// Adds status as the fifth argument, matching the PostFilePushEvent constructor order.
        /// </summary>
        public virtual void PostFilePush (int id, string sourceFile, string destFile, double size, int status) {
	        _DTalleraCETPxEvents_PostFilePushEvent e = new _DTalleraCETPxEvents_PostFilePushEvent(id, sourceFile, destFile, size, status);
            parent.RaiseOnPostFilePush(parent, e);
        }
        
        /// <summary>
        /// Five arguments, forwarded unchanged to RaiseOnPostFilePull.
        /// </summary>
        public virtual void PostFilePull (int id, string sourceFile, string destFile, double size, int status) {
	        _DTalleraCETPxEvents_PostFilePullEvent e = new _DTalleraCETPxEvents_PostFilePullEvent(id, sourceFile, destFile, size, status);
            parent.RaiseOnPostFilePull(parent, e);
        }
        
        /// <summary>
        /// Post counterpart of PreFileMove, carrying the extra status.
        /// </summary>
        public virtual void PostFileMove (int id, string sourceFile, string destFile, double size, int status) {
	        _DTalleraCETPxEvents_PostFileMoveEvent e = new _DTalleraCETPxEvents_PostFileMoveEvent(id, sourceFile, destFile, size, status);
            parent.RaiseOnPostFileMove(parent, e);
        }
        
        /// <summary>
        /// Four arguments: filename, size and status after the id.
        /// </summary>
        public virtual void PostFileDelete (int id, string filename, double size, int status) {
	        _DTalleraCETPxEvents_PostFileDeleteEvent e = new _DTalleraCETPxEvents_PostFileDeleteEvent(id, filename, size, status);
            parent.RaiseOnPostFileDelete(parent, e);
        }
        
        /// <summary>
        /// Post counterpart of PreFileCopy.
        /// </summary>
        public virtual void PostFileCopy (int id, string sourceFile, string destFile, double size, int status) {
	        _DTalleraCETPxEvents_PostFileCopyEvent e = new _DTalleraCETPxEvents_PostFileCopyEvent(id, sourceFile, destFile, size, status);
            parent.RaiseOnPostFileCopy(parent, e);
        }
        
        /// <summary>
        /// Forwards id and progress as ints, with no rate limiting, so every callback produces a
        /// separate raise.
        /// </summary>
        public virtual void FilePushProgress (int id, int progress) {
	        _DTalleraCETPxEvents_FilePushProgressEvent e = new _DTalleraCETPxEvents_FilePushProgressEvent(id, progress);
            parent.RaiseOnFilePushProgress(parent, e);
        }
        
        /// <summary>
        /// Wraps the count and forwards it to RaiseOnPushInfo.
        /// </summary>
        public virtual void PushInfo (int count) {
	        _DTalleraCETPxEvents_PushInfoEvent e = new _DTalleraCETPxEvents_PushInfoEvent(count);
            parent.RaiseOnPushInfo(parent, e);
        }
        
        /// <summary>
        /// Pull progress mirrors push progress but goes to its own RaiseOn method.
        /// </summary>
        public virtual void FilePullProgress (int id, int progress) {
	        _DTalleraCETPxEvents_FilePullProgressEvent e = new _DTalleraCETPxEvents_FilePullProgressEvent(id, progress);
            parent.RaiseOnFilePullProgress(parent, e);
        }
        
        /// <summary>
        /// The single count goes to RaiseOnPullInfo.
        /// </summary>
        public virtual void PullInfo (int count) {
	        _DTalleraCETPxEvents_PullInfoEvent e = new _DTalleraCETPxEvents_PullInfoEvent(count);
            parent.RaiseOnPullInfo(parent, e);
        }
        
        /// <summary>
        /// The int goes into fileCount, like delete and copy.
        /// </summary>
        public virtual void MoveInfo (int fileCount) {
	        _DTalleraCETPxEvents_MoveInfoEvent e = new _DTalleraCETPxEvents_MoveInfoEvent(fileCount);
            parent.RaiseOnMoveInfo(parent, e);
        }
        
        /// <summary>
        /// The last callback, forwarded through the same build-then-raise steps as every other
        /// method here.
        /// </summary>
        public virtual void CopyInfo (int fileCount) {
	        _DTalleraCETPxEvents_CopyInfoEvent e = new _DTalleraCETPxEvents_CopyInfoEvent(fileCount);
            parent.RaiseOnCopyInfo(parent, e);
        }
    }
}
