/*
 * Receives event calls through the _DTalleraCETPxEvents interface and passes each one, with its
 * arguments unchanged, to the delegate stored in the matching public field. Every event method has
 * the same shape. If its delegate field is null, the call returns and does nothing. Otherwise the
 * delegate runs on the caller's thread, and any exception it throws is not caught here. The
 * constructor is internal, so only code in this assembly creates instances, but any code may
 * assign or clear the delegate fields afterwards.
 */
using System.Runtime.InteropServices;

namespace SymeNo
{
    /// <summary>
    /// ClassInterfaceType.None stops COM interop from generating a class interface, so COM callers
    /// reach this object only through the interfaces it implements, here _DTalleraCETPxEvents.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _DTalleraCETPxEvents_SinkHelper : _DTalleraCETPxEvents
    {
        /// <summary>
        /// There is one delegate field for each event method below. A null field means that event
        /// is dropped, and a multicast delegate stored here invokes each of its handlers in order.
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
        /// Starts at 0. No method of this class reads or changes it, so its value depends entirely
        /// on whoever assigns it.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// This is routed to its own field, separate from ConnectionEvent, so a handler attached to
        /// one does not receive calls made to the other.
        /// </summary>
        public void ConnectionEventAlt(int eventType, string eventMsg)
        {
            if (m_ConnectionEventAltDelegate != null)
            {
                m_ConnectionEventAltDelegate(eventType, eventMsg);
                return;
            }
        }

        public void ConnectionEvent(int eventType, string message)
        {
            if (m_ConnectionEventDelegate != null)
            {
                m_ConnectionEventDelegate(eventType, message);
                return;
            }
        }

        /// <summary>
        /// Touch events come in a pair: PreFileTouch carries an id and file, and PostFileTouch
        /// repeats both and adds a status. A handler can use the id to match the two calls.
        /// </summary>
        public void PostFileTouch(int id, string file, int status)
        {
            if (m_PostFileTouchDelegate != null)
            {
                m_PostFileTouchDelegate(id, file, status);
                return;
            }
        }

        public void PreFileTouch(int id, string file)
        {
            if (m_PreFileTouchDelegate != null)
            {
                m_PreFileTouchDelegate(id, file);
                return;
            }
        }

        /// <summary>
        /// Count-only notifications like this one pass a single int straight through. Nothing here
        /// checks for zero or negative values.
        /// </summary>
        public void TouchInfo(int count)
        {
            if (m_TouchInfoDelegate != null)
            {
                m_TouchInfoDelegate(count);
                return;
            }
        }

        public void DeleteInfo(int fileCount)
        {
            if (m_DeleteInfoDelegate != null)
            {
                m_DeleteInfoDelegate(fileCount);
                return;
            }
        }

        /// <summary>
        /// The size arrives as a double and is forwarded without conversion or rounding, so
        /// handlers see exactly the value the caller supplied.
        /// </summary>
        public void PreFilePush(int id, string sourceFile, string destFile, double size)
        {
            if (m_PreFilePushDelegate != null)
            {
                m_PreFilePushDelegate(id, sourceFile, destFile, size);
                return;
            }
        }

        public void PreFilePull(int id, string sourceFile, string destFile, double size)
        {
            if (m_PreFilePullDelegate != null)
            {
                m_PreFilePullDelegate(id, sourceFile, destFile, size);
                return;
            }
        }

        public void PreFileMove(int id, string sourceFile, string destFile, double size)
        {
            if (m_PreFileMoveDelegate != null)
            {
                m_PreFileMoveDelegate(id, sourceFile, destFile, size);
                return;
            }
        }

        /// <summary>
        /// Delete events carry one filename and a size instead of the source and destination pair
        /// that push, pull, move and copy use.
        /// </summary>
        public void PreFileDelete(int id, string filename, double size)
        {
            if (m_PreFileDeleteDelegate != null)
            {
                m_PreFileDeleteDelegate(id, filename, size);
                return;
            }
        }

        public void PreFileCopy(int id, string sourceFile, string destFile, double size)
        {
            if (m_PreFileCopyDelegate != null)
            {
                m_PreFileCopyDelegate(id, sourceFile, destFile, size);
                return;
            }
        }

        /// <summary>
        /// Post-operation events repeat the matching pre-operation arguments and add an int status.
        /// This class forwards the status without interpreting it.
        /// </summary>
        public void PostFilePush(int id, string sourceFile, string destFile, double size, int status)
        {
            if (m_PostFilePushDelegate != null)
            {
                m_PostFilePushDelegate(id, sourceFile, destFile, size, status);
                return;
            }
        }

        public void PostFilePull(int id, string sourceFile, string destFile, double size, int status)
        {
            if (m_PostFilePullDelegate != null)
            {
                m_PostFilePullDelegate(id, sourceFile, destFile, size, status);
                return;
            }
        }

        public void PostFileMove(int id, string sourceFile, string destFile, double size, int status)
        {
            if (m_PostFileMoveDelegate != null)
            {
                m_PostFileMoveDelegate(id, sourceFile, destFile, size, status);
                return;
            }
        }

        public void PostFileDelete(int id, string filename, double size, int status)
        {
            if (m_PostFileDeleteDelegate != null)
            {
                m_PostFileDeleteDelegate(id, filename, size, status);
                return;
            }
        }

        public void PostFileCopy(int id, string sourceFile, string destFile, double size, int status)
        {
            if (m_PostFileCopyDelegate != null)
            {
                m_PostFileCopyDelegate(id, sourceFile, destFile, size, status);
                return;
            }
        }

        /// <summary>
        /// The progress value is forwarded with its id exactly as received. No range, such as 0 to
        /// 100, is enforced here.
        /// </summary>
        public void FilePushProgress(int id, int progress)
        {
            if (m_FilePushProgressDelegate != null)
            {
                m_FilePushProgressDelegate(id, progress);
                return;
            }
        }

        /// <summary>
        /// PushInfo, PullInfo, MoveInfo and CopyInfo each report only a count, with no id, so they
        /// cannot be tied to a single file.
        /// </summary>
        public void PushInfo(int count)
        {
            if (m_PushInfoDelegate != null)
            {
                m_PushInfoDelegate(count);
                return;
            }
        }

        public void FilePullProgress(int id, int progress)
        {
            if (m_FilePullProgressDelegate != null)
            {
                m_FilePullProgressDelegate(id, progress);
                return;
            }
        }

        public void PullInfo(int count)
        {
            if (m_PullInfoDelegate != null)
            {
                m_PullInfoDelegate(count);
                return;
            }
        }

        public void MoveInfo(int fileCount)
        {
            if (m_MoveInfoDelegate != null)
            {
                m_MoveInfoDelegate(fileCount);
                return;
            }
        }

        /// <summary>
        /// Like every other forwarding method, this returns nothing to the caller and gives no sign
        /// of whether a handler was attached.
        /// </summary>
        public void CopyInfo(int fileCount)
        {
            if (m_CopyInfoDelegate != null)
            {
                m_CopyInfoDelegate(fileCount);
                return;
            }
        }

        /// <summary>
        /// The constructor is internal, so code outside this assembly cannot create a sink
        /// directly, but the public fields remain writable by anyone holding a reference.
        /// </summary>
        internal _DTalleraCETPxEvents_SinkHelper()
        {
            // A new sink starts with the cookie at zero and every delegate null. Each event method
            // is therefore a no-op until a handler is assigned to its field.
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
