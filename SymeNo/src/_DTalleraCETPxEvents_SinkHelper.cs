using System.Runtime.InteropServices;

namespace SymeNo
{
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _DTalleraCETPxEvents_SinkHelper : _DTalleraCETPxEvents
    {
        /// <summary>
        /// Delegates are public fields so the owning event provider can combine and remove handlers
        /// directly; a multicast delegate here calls every registered handler in order.
        /// </summary>
        public _DTalleraCETPxEvents_ConnectionEventAltEventHandler m_ConnectionEventAltDelegate;
        public _DTalleraCETPxEvents_ConnectionEventEventHandler m_ConnectionEventDelegate;
        public _DTalleraCETPxEvents_PostFileTouchEventHandler m_PostFileTouchDelegate;
        public _DTalleraCETPxEvents_PreFileTouchEventHandler m_PreFileTouchDelegate;
        public _DTalleraCETPxEvents_TouchInfoEventHandler m_TouchInfoDelegate;
        public _DTalleraCETPxEvents_DeleteInfoEventHandler m_DeleteInfoDelegate;
        public _DTalleraCETPxEvents_PreFilePushEventHandler m_PreFilePushDelegate;
        public _DTalleraCETPxEvents_PreFilePullEventHandler m_PreFilePullDelegate;
        public _DTalleraCETPxEvents_PreFileMoveEventHandler m_PreFileMoveDelegate;
        public _DTalleraCETPxEvents_PreFileDeleteEventHandler m_PreFileDeleteDelegate;
        public _DTalleraCETPxEvents_PreFileCopyEventHandler m_PreFileCopyDelegate;
        public _DTalleraCETPxEvents_PostFilePushEventHandler m_PostFilePushDelegate;
        public _DTalleraCETPxEvents_PostFilePullEventHandler m_PostFilePullDelegate;
        public _DTalleraCETPxEvents_PostFileMoveEventHandler m_PostFileMoveDelegate;
        public _DTalleraCETPxEvents_PostFileDeleteEventHandler m_PostFileDeleteDelegate;
        public _DTalleraCETPxEvents_PostFileCopyEventHandler m_PostFileCopyDelegate;
        public _DTalleraCETPxEvents_FilePushProgressEventHandler m_FilePushProgressDelegate;
        public _DTalleraCETPxEvents_PushInfoEventHandler m_PushInfoDelegate;
        public _DTalleraCETPxEvents_FilePullProgressEventHandler m_FilePullProgressDelegate;
        public _DTalleraCETPxEvents_PullInfoEventHandler m_PullInfoDelegate;
        public _DTalleraCETPxEvents_MoveInfoEventHandler m_MoveInfoDelegate;
        public _DTalleraCETPxEvents_CopyInfoEventHandler m_CopyInfoDelegate;

        /// <summary>
        /// Cookie for this sink's connection to the component; it stays 0 until some caller sets
        /// it, so code that disconnects the sink must read it from here.
        /// </summary>
        public int m_dwCookie;

        public void ConnectionEventAlt(int a, string b)
        {
            // A null field means no handler is registered, and the event is dropped silently; the
            // component gets no sign that nobody listened.
            if (m_ConnectionEventAltDelegate != null)
            {
                // An exception thrown by a handler propagates out of this call into the
                // component's COM call instead of being caught here.
                m_ConnectionEventAltDelegate(a, b);
                return;
            }
        }

        public void ConnectionEvent(int a, string b)
        {
            if (m_ConnectionEventDelegate != null)
            {
                m_ConnectionEventDelegate(a, b);
                return;
            }
        }

        /// <summary>
        /// The Post callbacks carry one more int than the matching Pre callbacks, passed through
        /// unchanged; its meaning is not interpreted here.
        /// </summary>
        public void PostFileTouch(int a, string b, int c)
        {
            if (m_PostFileTouchDelegate != null)
            {
                m_PostFileTouchDelegate(a, b, c);
                return;
            }
        }

        public void PreFileTouch(int a, string b)
        {
            if (m_PreFileTouchDelegate != null)
            {
                m_PreFileTouchDelegate(a, b);
                return;
            }
        }

        public void TouchInfo(int a)
        {
            if (m_TouchInfoDelegate != null)
            {
                m_TouchInfoDelegate(a);
                return;
            }
        }

        public void DeleteInfo(int a)
        {
            if (m_DeleteInfoDelegate != null)
            {
                m_DeleteInfoDelegate(a);
                return;
            }
        }

        /// <summary>
        /// Arguments are forwarded in the order received, with no checks; null strings or any
        /// double value reach the handler as they arrive.
        /// </summary>
        public void PreFilePush(int a, string b, string c, double d)
        {
            if (m_PreFilePushDelegate != null)
            {
                m_PreFilePushDelegate(a, b, c, d);
                return;
            }
        }

        public void PreFilePull(int a, string b, string c, double d)
        {
            if (m_PreFilePullDelegate != null)
            {
                m_PreFilePullDelegate(a, b, c, d);
                return;
            }
        }

        public void PreFileMove(int a, string b, string c, double d)
        {
            if (m_PreFileMoveDelegate != null)
            {
                m_PreFileMoveDelegate(a, b, c, d);
                return;
            }
        }

        /// <summary>
        /// Delete has one string fewer than push, pull, move and copy, so its handler types differ
        /// and cannot share a delegate with them.
        /// </summary>
        public void PreFileDelete(int a, string b, double c)
        {
            if (m_PreFileDeleteDelegate != null)
            {
                m_PreFileDeleteDelegate(a, b, c);
                return;
            }
        }

        public void PreFileCopy(int a, string b, string c, double d)
        {
            if (m_PreFileCopyDelegate != null)
            {
                m_PreFileCopyDelegate(a, b, c, d);
                return;
            }
        }

        public void PostFilePush(int a, string b, string c, double d, int e)
        {
            if (m_PostFilePushDelegate != null)
            {
                m_PostFilePushDelegate(a, b, c, d, e);
                return;
            }
        }

        public void PostFilePull(int a, string b, string c, double d, int e)
        {
            if (m_PostFilePullDelegate != null)
            {
                m_PostFilePullDelegate(a, b, c, d, e);
                return;
            }
        }

        public void PostFileMove(int a, string b, string c, double d, int e)
        {
            if (m_PostFileMoveDelegate != null)
            {
                m_PostFileMoveDelegate(a, b, c, d, e);
                return;
            }
        }

        public void PostFileDelete(int a, string b, double c, int d)
        {
            if (m_PostFileDeleteDelegate != null)
            {
                m_PostFileDeleteDelegate(a, b, c, d);
                return;
            }
        }

        public void PostFileCopy(int a, string b, string c, double d, int e)
        {
            if (m_PostFileCopyDelegate != null)
            {
                m_PostFileCopyDelegate(a, b, c, d, e);
                return;
            }
        }

        /// <summary>
        /// Progress values pass through as two raw ints; nothing here checks their range or that
        /// they ever reach completion.
        /// </summary>
        public void FilePushProgress(int a, int b)
        {
            if (m_FilePushProgressDelegate != null)
            {
                m_FilePushProgressDelegate(a, b);
                return;
            }
        }

        /// <summary>
        /// The Info callbacks take a single int, which is forwarded unchanged like every other
        /// argument.
        /// </summary>
        public void PushInfo(int a)
        {
            if (m_PushInfoDelegate != null)
            {
                m_PushInfoDelegate(a);
                return;
            }
        }

        public void FilePullProgress(int a, int b)
        {
            if (m_FilePullProgressDelegate != null)
            {
                m_FilePullProgressDelegate(a, b);
                return;
            }
        }

        public void PullInfo(int a)
        {
            if (m_PullInfoDelegate != null)
            {
                m_PullInfoDelegate(a);
                return;
            }
        }

        public void MoveInfo(int a)
        {
            if (m_MoveInfoDelegate != null)
            {
                m_MoveInfoDelegate(a);
                return;
            }
        }

        public void CopyInfo(int a)
        {
            if (m_CopyInfoDelegate != null)
            {
                m_CopyInfoDelegate(a);
                return;
            }
        }

        /// <summary>
        /// Internal, so only code in this assembly can create a sink. Every field is set
        /// explicitly, which matches the runtime defaults; a new sink forwards nothing until
        /// handlers are assigned.
        /// </summary>
        internal _DTalleraCETPxEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_ConnectionEventAltDelegate = null;
            m_ConnectionEventDelegate = null;
            m_PostFileTouchDelegate = null;
            m_PreFileTouchDelegate = null;
            m_TouchInfoDelegate = null;
            m_DeleteInfoDelegate = null;
            m_PreFilePushDelegate = null;
            m_PreFilePullDelegate = null;
            m_PreFileMoveDelegate = null;
            m_PreFileDeleteDelegate = null;
            m_PreFileCopyDelegate = null;
            m_PostFilePushDelegate = null;
            m_PostFilePullDelegate = null;
            m_PostFileMoveDelegate = null;
            m_PostFileDeleteDelegate = null;
            m_PostFileCopyDelegate = null;
            m_FilePushProgressDelegate = null;
            m_PushInfoDelegate = null;
            m_FilePullProgressDelegate = null;
            m_PullInfoDelegate = null;
            m_MoveInfoDelegate = null;
            m_CopyInfoDelegate = null;
        }
    }
}
