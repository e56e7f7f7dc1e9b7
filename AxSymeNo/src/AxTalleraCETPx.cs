#pragma warning disable 1591

namespace AxSymeNo {
    
    
    /// <summary>
    /// DesignTimeVisible(true) lets the designer list the control, ClsidAttribute names the COM
    /// class that is created, and DefaultEvent makes CopyInfo the event the designer wires when the
    /// control is double-clicked. The class id here and the string passed to the base constructor
    /// are the same value and must be changed together.
    /// </summary>
    [System.ComponentModel.DesignTimeVisibleAttribute(true)]
    [System.Windows.Forms.AxHost.ClsidAttribute("{af0188d2-c98b-41de-833f-b6d2b88c4ae9}")]
    [System.ComponentModel.DefaultEventAttribute("CopyInfo")]
    public class AxTalleraCETPx : Stubs.AxHost {
        
        /// <summary>
        /// Stays null until AttachInterfaces succeeds; every public method checks it first and
        /// throws InvalidActiveXStateException while it is null.
        /// </summary>
        private SymeNo._DTalleraCETPx ocx;
        
        /// <summary>
        /// Forwards events from the control into the RaiseOn methods; it is set only in CreateSink.
        /// </summary>
        private AxTalleraCETPxEventMulticaster eventMulticaster;
        
        /// <summary>
        /// Stays null if CreateSink fails; DetachSink relies on its catch block to cope with that.
        /// </summary>
        private Stubs.AxHost.ConnectionPointCookie cookie;
        
        /// <summary>
        /// The base constructor receives the class id as a plain string without braces, while the
        /// attribute carries it in braces; both must name the same class.
        /// </summary>
        public AxTalleraCETPx() : 
                base("af0188d2-c98b-41de-833f-b6d2b88c4ae9") {
            // Registers AboutBox with AxHost so the designer's About command can reach it; calling
            // it before the control is attached throws.
            this.SetAboutBoxDelegate(new Stubs.AxHost.AboutBoxDelegate(this.AboutBox));
        }
        
        /// <summary>
        /// Each of the 22 events below has one internal RaiseOn method with the same name after the
        /// prefix, and that method is the only place in this class where the event is invoked.
        /// </summary>
        public event _DTalleraCETPxEvents_ConnectionEventAltEventHandler ConnectionEventAlt;
        
        /// <summary>
        /// ConnectionEvent and ConnectionEventAlt are separate events with separate argument types
        /// and separate RaiseOn methods, so subscribing to one does not deliver the other.
        /// </summary>
        public event _DTalleraCETPxEvents_ConnectionEventEventHandler ConnectionEvent;
        
        public event _DTalleraCETPxEvents_PostFileTouchEventHandler PostFileTouch;
        
        /// <summary>
        /// PreFileTouch and PostFileTouch, like the push, pull, move, delete and copy pairs below,
        /// are independent events; nothing in this class makes a Post handler depend on a Pre
        /// handler having run.
        /// </summary>
        public event _DTalleraCETPxEvents_PreFileTouchEventHandler PreFileTouch;
        
        public event _DTalleraCETPxEvents_TouchInfoEventHandler TouchInfo;
        
        /// <summary>
        /// The Info events each carry their own argument type, whose contents come from the control
        /// and are passed through here untouched.
        /// </summary>
        public event _DTalleraCETPxEvents_DeleteInfoEventHandler DeleteInfo;
        
        public event _DTalleraCETPxEvents_PreFilePushEventHandler PreFilePush;
        
        public event _DTalleraCETPxEvents_PreFilePullEventHandler PreFilePull;
        
        public event _DTalleraCETPxEvents_PreFileMoveEventHandler PreFileMove;
        
        public event _DTalleraCETPxEvents_PreFileDeleteEventHandler PreFileDelete;
        
        public event _DTalleraCETPxEvents_PreFileCopyEventHandler PreFileCopy;
        
        public event _DTalleraCETPxEvents_PostFilePushEventHandler PostFilePush;
        
        public event _DTalleraCETPxEvents_PostFilePullEventHandler PostFilePull;
        
        public event _DTalleraCETPxEvents_PostFileMoveEventHandler PostFileMove;
        
        public event _DTalleraCETPxEvents_PostFileDeleteEventHandler PostFileDelete;
        
        public event _DTalleraCETPxEvents_PostFileCopyEventHandler PostFileCopy;
        
        /// <summary>
        /// FilePushProgress and FilePullProgress go through RaiseOn methods just like the others;
        /// this class does no throttling, so each notification reaches every handler.
        /// </summary>
        public event _DTalleraCETPxEvents_FilePushProgressEventHandler FilePushProgress;
        
        public event _DTalleraCETPxEvents_PushInfoEventHandler PushInfo;
        
        public event _DTalleraCETPxEvents_FilePullProgressEventHandler FilePullProgress;
        
        public event _DTalleraCETPxEvents_PullInfoEventHandler PullInfo;
        
        public event _DTalleraCETPxEvents_MoveInfoEventHandler MoveInfo;
        
        /// <summary>
        /// CopyInfo is the DefaultEvent named in the class attributes by string, so renaming it
        /// means updating that attribute as well, which the compiler does not check.
        /// </summary>
        public event _DTalleraCETPxEvents_CopyInfoEventHandler CopyInfo;
        
        /// <summary>
        /// Shows the control's own About dialog; this works only once the control is attached.
        /// </summary>
        public virtual void AboutBox() {
            // The same guard opens every public wrapper method: it passes the method's own name
            // and MethodInvoke, so the exception says which call came too early. For example,
            // calling VerifyFile before AttachInterfaces has set ocx throws with "VerifyFile"
            // rather than a NullReferenceException.
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AboutBox", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The delegate registered in the constructor was bound through this, so an override of
            // this virtual method in a subclass is also what that delegate runs.
            this.ocx.AboutBox();
        }
        
        /// <summary>
        /// The buffer filled by GetFileListToBuffer is owned by the control; clearing it here makes
        /// earlier GetBufferValue positions meaningless.
        /// </summary>
        public virtual void ResetBuffer() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResetBuffer", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // This wrapper keeps no copy of the buffer or its count, so there is nothing local to
            // clear alongside the control's.
            this.ocx.ResetBuffer();
        }
        
        /// <summary>
        /// This is the number of entries in the control's buffer; it is 0 after ResetBuffer.
        /// </summary>
        public virtual int GetBufferCount() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetBufferCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The count is read from the control on each call and not cached. A loop over
            // GetBufferValue can read it once and reuse it only while no ResetBuffer or
            // GetFileListToBuffer call comes in between.
            return this.ocx.GetBufferCount();
        }
        
        /// <summary>
        /// The id and pos arguments are passed straight through with no range check here, so an
        /// out-of-range value is handled or rejected by the control.
        /// </summary>
        public virtual string GetBufferValue(int id, int pos) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetBufferValue", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The string result is handed back exactly as the control returns it, with no trimming
            // or replacement.
            return this.ocx.GetBufferValue(id, pos);
        }
        
        /// <summary>
        /// This fills the control's internal buffer, which is then read back through GetBufferCount
        /// and GetBufferValue.
        /// </summary>
        public virtual int GetFileListToBuffer(string path, string options) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetFileListToBuffer", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The int result is returned without interpretation; this wrapper does not compare it
            // with GetBufferCount.
            return this.ocx.GetFileListToBuffer(path, options);
        }
        
        /// <summary>
        /// Like the other Ex variants, options is a string passed through verbatim, so an empty or
        /// null options string reaches the control unchanged.
        /// </summary>
        public virtual bool RemoveDirectoryEx(string directoryName, string options) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RemoveDirectoryEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RemoveDirectoryEx(directoryName, options);
        }
        
        /// <summary>
        /// The bool is the control's result returned as is; no exception is raised here for a false
        /// result, only for a null ocx.
        /// </summary>
        public virtual bool VerifyDirectory(string directory) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VerifyDirectory", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.VerifyDirectory(directory);
        }
        
        /// <summary>
        /// Same shape as VerifyDirectory but for a file name; the path is judged by the control,
        /// not checked by this wrapper.
        /// </summary>
        public virtual bool VerifyFile(string filename) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VerifyFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.VerifyFile(filename);
        }
        
        /// <summary>
        /// Both outputs are passed as VARIANT by reference, so callers must read the values back
        /// from the same variables after the call returns.
        /// </summary>
        public virtual bool GetStorageInfo(ref object storageSize, ref object freeSpace) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetStorageInfo", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Example: with object size = null and object free = null passed in, each variable
            // afterwards holds whatever boxed value the control wrote, so check its runtime type
            // before casting.
            return this.ocx.GetStorageInfo(ref storageSize, ref freeSpace);
        }
        
        /// <summary>
        /// readOnlyFlag is a .NET bool handed to the control as is; true and false go through the
        /// same call, so clearing the attribute is done here too.
        /// </summary>
        public virtual bool SetReadOnlyAttr(string filename, bool readOnlyFlag) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetReadOnlyAttr", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetReadOnlyAttr(filename, readOnlyFlag);
        }
        
        /// <summary>
        /// fileList, statusList and count are filled by the control; the lists line up by index,
        /// with count giving their length.
        /// </summary>
        public virtual bool CompareDirectories(string desktopPath, string devicePath, string filter, string options, ref object fileList, ref object statusList, ref object count) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CompareDirectories", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Seven arguments go across in order. desktopPath and devicePath are both strings, so
            // swapping them compiles, and argument order has to be checked at each call site.
            return this.ocx.CompareDirectories(desktopPath, devicePath, filter, options, ref fileList, ref statusList, ref count);
        }
        
        /// <summary>
        /// The parameter is a databaseId, the kind of value GetDatabaseId returns, while the seek
        /// and record methods take a dbHandle. Both are plain ints, so the compiler cannot tell one
        /// from the other.
        /// </summary>
        public virtual bool DatabaseChangeSortSpec(int databaseId) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DatabaseChangeSortSpec", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DatabaseChangeSortSpec(databaseId);
        }
        
        /// <summary>
        /// The returned int is a database handle that is later passed to the seek, read, write and
        /// CloseDatabase methods.
        /// </summary>
        public virtual int OpenDatabaseByNameEx(string volumeId, string dbName, int sortPropId, int sortPropType, int flags) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OpenDatabaseByNameEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Compared with OpenDatabaseByName, this adds sortPropType between sortPropId and
            // flags; all five values pass through untouched.
            return this.ocx.OpenDatabaseByNameEx(volumeId, dbName, sortPropId, sortPropType, flags);
        }
        
        /// <summary>
        /// The Ex form adds an options string to DeleteFile; apart from that argument, both forward
        /// the same way.
        /// </summary>
        public virtual bool DeleteFileEx(string filename, string options) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeleteFileEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DeleteFileEx(filename, options);
        }
        
        /// <summary>
        /// fileList and typeList are parallel arrays that count sizes; options is passed through
        /// without checks.
        /// </summary>
        public virtual bool GetFileListEx(string path, ref object fileList, ref object typeList, ref object count, string options) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetFileListEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Here options comes after the three ref outputs, unlike GetFileListToBuffer, where it
            // follows path directly.
            return this.ocx.GetFileListEx(path, ref fileList, ref typeList, ref count, options);
        }
        
        /// <summary>
        /// index is passed unchanged and the int result is returned unchanged; this class defines
        /// no index values.
        /// </summary>
        public virtual int GetSystemMetric(int index) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetSystemMetric", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetSystemMetric(index);
        }
        
        /// <summary>
        /// total and available come back as boxed VARIANT values by reference. Their numeric type
        /// is whatever the control writes, so Convert methods cope with varying types better than a
        /// direct cast.
        /// </summary>
        public virtual bool GetMemoryInfo(ref object total, ref object available) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetMemoryInfo", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetMemoryInfo(ref total, ref available);
        }
        
        /// <summary>
        /// Unlike StartApplication, which takes one commandLine string, this form passes the
        /// application name and its parameters as two separate strings.
        /// </summary>
        public virtual bool StartApplicationEx(string appName, string parameters) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StartApplicationEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.StartApplicationEx(appName, parameters);
        }
        
        /// <summary>
        /// Both the handle and the recordId are forwarded with no check; recordId is a plain int,
        /// like the value GetCurrentRecId returns.
        /// </summary>
        public virtual bool DeleteDatabaseRecord(int dbHandle, int recordId) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeleteDatabaseRecord", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DeleteDatabaseRecord(dbHandle, recordId);
        }
        
        /// <summary>
        /// The three lists are parallel, with count giving their shared length.
        /// </summary>
        public virtual bool GetSortInfo(string volumeId, int databaseId, ref object sortIdList, ref object sortTypeList, ref object sortFlagsList, ref object count) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetSortInfo", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // volumeId is a string and databaseId an int. All three list outputs are filled in one
            // call, so all must be passed even when only one is needed.
            return this.ocx.GetSortInfo(volumeId, databaseId, ref sortIdList, ref sortTypeList, ref sortFlagsList, ref count);
        }
        
        /// <summary>
        /// lastWriteTime is a by-reference VARIANT rather than a DateTime, so its boxed type
        /// depends on what the control stores there.
        /// </summary>
        public virtual bool GetFileLastWriteTime(string devicePath, ref object lastWriteTime) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetFileLastWriteTime", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetFileLastWriteTime(devicePath, ref lastWriteTime);
        }
        
        /// <summary>
        /// This method does not raise PreFileTouch, PostFileTouch or TouchInfo itself; those arrive
        /// only through the RaiseOn methods below.
        /// </summary>
        public virtual bool TouchFile(string devicePath) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TouchFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.TouchFile(devicePath);
        }
        
        /// <summary>
        /// The device path comes first and the destination second, the reverse of PushFileEx. Both
        /// are strings, so a swap compiles.
        /// </summary>
        public virtual bool PullFileEx(string devicePath, string destinationPath, string options) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PullFileEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PullFileEx(devicePath, destinationPath, options);
        }
        
        /// <summary>
        /// The source path comes first and the device path second; options takes the place of the
        /// short overwrite flag that PushFile uses.
        /// </summary>
        public virtual bool PushFileEx(string sourcePath, string devicePath, string options) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PushFileEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PushFileEx(sourcePath, devicePath, options);
        }
        
        /// <summary>
        /// Takes no arguments and returns the control's int as is; this class defines no constants
        /// for reading it.
        /// </summary>
        public virtual int GetACLineInfo() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetACLineInfo", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetACLineInfo();
        }
        
        /// <summary>
        /// The key is an int root key passed unchanged to the control; keyList and count come back
        /// by reference.
        /// </summary>
        public virtual bool RegGetKeyList(int key, string subKeyName, ref object keyList, ref object count) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RegGetKeyList", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Both outputs are written in the same call; count is its own VARIANT and is not
            // derived here from keyList.
            return this.ocx.RegGetKeyList(key, subKeyName, ref keyList, ref count);
        }
        
        /// <summary>
        /// The parent path and the child name are passed as separate strings; the wrapper neither
        /// joins nor splits them.
        /// </summary>
        public virtual bool RegDeleteSubKey(int key, string parentSubKeyName, string subKeyName) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RegDeleteSubKey", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RegDeleteSubKey(key, parentSubKeyName, subKeyName);
        }
        
        /// <summary>
        /// Same output pattern as RegGetKeyList: a list VARIANT and a separate count VARIANT, both
        /// passed by reference.
        /// </summary>
        public virtual bool RegGetValueNameList(int key, string subKeyName, ref object valueNameList, ref object count) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RegGetValueNameList", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RegGetValueNameList(key, subKeyName, ref valueNameList, ref count);
        }
        
        /// <summary>
        /// The root key, subKeyName and valueName go across exactly as given.
        /// </summary>
        public virtual bool RegDeleteValue(int key, string subKeyName, string valueName) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RegDeleteValue", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RegDeleteValue(key, subKeyName, valueName);
        }
        
        /// <summary>
        /// byteArray travels as a by-reference VARIANT, and size is passed separately with no check
        /// against its actual length.
        /// </summary>
        public virtual bool RegSetBinaryValue(int key, string subKeyName, string valueName, ref object byteArray, int size) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RegSetBinaryValue", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // byteArray is ref even though it is input data, so the caller's variable may be
            // replaced by whatever the control writes back.
            return this.ocx.RegSetBinaryValue(key, subKeyName, valueName, ref byteArray, size);
        }
        
        /// <summary>
        /// value is a 32-bit int, and this class offers no wider overload, so larger numbers have
        /// to fit in an int before the call.
        /// </summary>
        public virtual bool RegSetNumValue(int key, string subKeyName, string valueName, int value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RegSetNumValue", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RegSetNumValue(key, subKeyName, valueName, value);
        }
        
        /// <summary>
        /// The string and number setters take the same first three arguments; which method is
        /// called chooses the kind of value written.
        /// </summary>
        public virtual bool RegSetStringValue(int key, string subKeyName, string valueName, string value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RegSetStringValue", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RegSetStringValue(key, subKeyName, valueName, value);
        }
        
        /// <summary>
        /// The result comes back as a VARIANT, so its .NET type depends on the stored value's type.
        /// </summary>
        public virtual object RegGetValue(int key, string subKeyName, string valueName) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RegGetValue", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The object is returned without unboxing, so callers test its runtime type, for
            // example is int or is string, before using it.
            return this.ocx.RegGetValue(key, subKeyName, valueName);
        }
        
        /// <summary>
        /// data and size are separate ref outputs. GetCurrentRecPropBlobStr takes the same pos and
        /// returns a string instead, and GetCurrentRecPropLen returns an int for that pos.
        /// </summary>
        public virtual bool GetCurrentRecPropBlob(int pos, ref object data, ref object size) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCurrentRecPropBlob", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCurrentRecPropBlob(pos, ref data, ref size);
        }
        
        /// <summary>
        /// Adds sortPropId to the SetSortSpec arguments; all four ints pass through unchanged.
        /// </summary>
        public virtual bool SetSortSpecEx(int pos, int sortPropId, int sortType, int flags) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetSortSpecEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetSortSpecEx(pos, sortPropId, sortType, flags);
        }
        
        /// <summary>
        /// propValue is boxed into a VARIANT, and propType tells the control how to read it.
        /// </summary>
        public virtual int DatabaseSeek(int dbHandle, int mode, int propId, int propType, object propValue) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DatabaseSeek", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // mode, propId and propType are plain ints with no constants defined in this class, so
            // each call site must supply the control's own values.
            return this.ocx.DatabaseSeek(dbHandle, mode, propId, propType, propValue);
        }
        
        /// <summary>
        /// Adds propId to the arguments of SetNewRecordProperty; value is typed object, so value
        /// types such as int are boxed on the way in.
        /// </summary>
        public virtual bool SetNewRecordPropertyEx(int pos, int propId, int propType, object value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetNewRecordPropertyEx", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetNewRecordPropertyEx(pos, propId, propType, value);
        }
        
        /// <summary>
        /// recordCount is a signed int passed unchanged, so a negative count reaches the control as
        /// given.
        /// </summary>
        public virtual int DatabaseSeekFromCurrent(int dbHandle, int recordCount) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DatabaseSeekFromCurrent", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DatabaseSeekFromCurrent(dbHandle, recordCount);
        }
        
        /// <summary>
        /// Returns an int id looked up by volume id and name; DeleteDatabase, GetSortInfo and
        /// DatabaseChangeSortSpec take that same int type as databaseId.
        /// </summary>
        public virtual int GetDatabaseId(string volumeId, string dbName) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetDatabaseId", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDatabaseId(volumeId, dbName);
        }
        
        /// <summary>
        /// This reports the error from the last call made on the device side; read it right after a
        /// call returns false, since a later call can replace it.
        /// </summary>
        public virtual int GetLastCeErrorNum() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetLastCeErrorNum", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The wrapper's own InvalidActiveXStateException is not reflected here, because that
            // failure happens before the control is reached.
            return this.ocx.GetLastCeErrorNum();
        }
        
        /// <summary>
        /// This is the text that goes with GetLastCeErrorNum and follows the same timing.
        /// </summary>
        public virtual string GetLastCeErrorMessage() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetLastCeErrorMessage", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // GetErrorMessage below is a separate call on the control, with its own
            // ResetErrorMessages; this method is not routed through it.
            return this.ocx.GetLastCeErrorMessage();
        }
        
        /// <summary>
        /// The database is identified by volumeId and databaseId, not by an open dbHandle.
        /// </summary>
        public virtual bool DeleteDatabase(string volumeId, int databaseId) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeleteDatabase", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DeleteDatabase(volumeId, databaseId);
        }
        
        /// <summary>
        /// The int returned comes straight from the control; dbType and flags are plain ints with
        /// no constants defined here.
        /// </summary>
        public virtual int CreateNewDatabase(string volumeId, string dbName, int dbType, int flags) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CreateNewDatabase", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CreateNewDatabase(volumeId, dbName, dbType, flags);
        }
        
        /// <summary>
        /// pos, sortType and flags are forwarded unchanged; pos is not checked against the
        /// sortOrderCount given to CreateNewSortSpec.
        /// </summary>
        public virtual bool SetSortSpec(int pos, int sortType, int flags) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetSortSpec", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetSortSpec(pos, sortType, flags);
        }
        
        /// <summary>
        /// This starts a sort spec, which SetSortSpec or SetSortSpecEx then fill in one pos at a
        /// time.
        /// </summary>
        public virtual bool CreateNewSortSpec(int sortOrderCount) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CreateNewSortSpec", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // This wrapper keeps no sort-spec state, so calls made out of order are forwarded just
            // the same and any rule about order is left to the control.
            return this.ocx.CreateNewSortSpec(sortOrderCount);
        }
        
        /// <summary>
        /// Takes a recordId as well as the handle, unlike WriteDatabaseRecord, which takes only the
        /// handle; both return the control's int.
        /// </summary>
        public virtual int UpdateDatabaseRecord(int dbHandle, int recordId) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UpdateDatabaseRecord", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.UpdateDatabaseRecord(dbHandle, recordId);
        }
        
        /// <summary>
        /// Example order: CreateNewRecord(2), SetNewRecordProperty(0, ...), SetNewRecordProperty(1,
        /// ...), then WriteDatabaseRecord(handle). The wrapper forwards each step and keeps no
        /// record state between them.
        /// </summary>
        public virtual int WriteDatabaseRecord(int dbHandle) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("WriteDatabaseRecord", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.WriteDatabaseRecord(dbHandle);
        }
        
        /// <summary>
        /// This fills one slot of the record started by CreateNewRecord; pos should lie within the
        /// propertyCount given there.
        /// </summary>
        public virtual bool SetNewRecordProperty(int pos, int propType, object value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetNewRecordProperty", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // propType is supplied separately and is not checked against value's runtime type.
            return this.ocx.SetNewRecordProperty(pos, propType, value);
        }
        
        /// <summary>
        /// This starts a new record in the control, which is filled through SetNewRecordProperty
        /// and stored through WriteDatabaseRecord.
        /// </summary>
        public virtual bool CreateNewRecord(int propertyCount) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CreateNewRecord", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // propertyCount is forwarded as is; zero or a negative count is not rejected by this
            // wrapper.
            return this.ocx.CreateNewRecord(propertyCount);
        }
        
        /// <summary>
        /// A string-returning form of GetCurrentRecPropBlob for the same pos, without its two ref
        /// outputs.
        /// </summary>
        public virtual string GetCurrentRecPropBlobStr(int pos) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCurrentRecPropBlobStr", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCurrentRecPropBlobStr(pos);
        }
        
        /// <summary>
        /// pos is forwarded unchecked, so a value at or beyond GetCurrentRecPropCount reaches the
        /// control as is.
        /// </summary>
        public virtual int GetCurrentRecPropType(int pos) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCurrentRecPropType", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCurrentRecPropType(pos);
        }
        
        /// <summary>
        /// This loads the current record into the control; the GetCurrentRec accessors below then
        /// read from that loaded record.
        /// </summary>
        public virtual int ReadDatabaseRecord(int dbHandle) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ReadDatabaseRecord", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The int result is passed back unchanged; nothing in this wrapper records which
            // record was read.
            return this.ocx.ReadDatabaseRecord(dbHandle);
        }
        
        /// <summary>
        /// Uses the same pos as the other GetCurrentRec accessors, and the flags come back as one
        /// int.
        /// </summary>
        public virtual int GetCurrentRecPropFlags(int pos) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCurrentRecPropFlags", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCurrentRecPropFlags(pos);
        }
        
        /// <summary>
        /// Returns an int length for pos; the size output of GetCurrentRecPropBlob for the same
        /// slot is a separate value.
        /// </summary>
        public virtual int GetCurrentRecPropLen(int pos) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCurrentRecPropLen", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCurrentRecPropLen(pos);
        }
        
        /// <summary>
        /// Takes no pos; the int it returns has the same type that UpdateDatabaseRecord and
        /// DeleteDatabaseRecord take as recordId.
        /// </summary>
        public virtual int GetCurrentRecId() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCurrentRecId", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCurrentRecId();
        }
        
        /// <summary>
        /// Returned as object, so test its runtime type, as with RegGetValue, or read
        /// GetCurrentRecPropType for the same pos.
        /// </summary>
        public virtual object GetCurrentRecPropValue(int pos) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCurrentRecPropValue", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCurrentRecPropValue(pos);
        }
        
        /// <summary>
        /// Returns an int property id for pos, the same type that DatabaseSeek takes as propId and
        /// SetSortSpecEx as sortPropId.
        /// </summary>
        public virtual int GetCurrentRecPropId(int pos) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCurrentRecPropId", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCurrentRecPropId(pos);
        }
        
        /// <summary>
        /// This is the number of properties in the record loaded by ReadDatabaseRecord, and it
        /// gives the range of pos for the GetCurrentRec accessors.
        /// </summary>
        public virtual int GetCurrentRecPropCount() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetCurrentRecPropCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The count is fetched on each call rather than stored, so reading it once per loaded
            // record and reusing it saves calls to the control.
            return this.ocx.GetCurrentRecPropCount();
        }
        
        /// <summary>
        /// Returns bool, unlike DatabaseSeek and DatabaseSeekFromCurrent, which return int; the
        /// ceoid int is forwarded unchanged.
        /// </summary>
        public virtual bool DatabaseSeekToCeoid(int dbHandle, int ceoid) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DatabaseSeekToCeoid", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DatabaseSeekToCeoid(dbHandle, ceoid);
        }
        
        /// <summary>
        /// Takes only the handle and returns the control's bool, just as DatabaseSeekToBeginning
        /// does.
        /// </summary>
        public virtual bool DatabaseSeekToEnd(int dbHandle) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DatabaseSeekToEnd", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DatabaseSeekToEnd(dbHandle);
        }
        
        /// <summary>
        /// Forwards the handle alone and returns the control's bool.
        /// </summary>
        public virtual bool DatabaseSeekToBeginning(int dbHandle) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DatabaseSeekToBeginning", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DatabaseSeekToBeginning(dbHandle);
        }
        
        /// <summary>
        /// This releases a handle returned by OpenDatabaseByName or OpenDatabaseByNameEx.
        /// </summary>
        public virtual bool CloseDatabase(int dbHandle) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CloseDatabase", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The wrapper keeps no table of open handles, so a handle closed twice, or never
            // opened, goes to the control unchanged.
            return this.ocx.CloseDatabase(dbHandle);
        }
        
        /// <summary>
        /// The four-argument form without sortPropType; the returned int is the handle that
        /// CloseDatabase and the seek methods take.
        /// </summary>
        public virtual int OpenDatabaseByName(string volumeId, string dbName, int sortPropId, int flags) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("OpenDatabaseByName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.OpenDatabaseByName(volumeId, dbName, sortPropId, flags);
        }
        
        /// <summary>
        /// No input arguments; all three outputs are ref VARIANTs, and count is a separate value
        /// from the two lists.
        /// </summary>
        public virtual bool GetDatabaseVolumeList(ref object volumeIdList, ref object volumeNameList, ref object count) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetDatabaseVolumeList", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDatabaseVolumeList(ref volumeIdList, ref volumeNameList, ref count);
        }
        
        /// <summary>
        /// dbType is an int passed unchanged; the id and name lists come back by reference, with
        /// count kept separate.
        /// </summary>
        public virtual bool GetDatabaseList(string volumeId, int dbType, ref object databaseIdList, ref object databaseNameList, ref object count) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetDatabaseList", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDatabaseList(volumeId, dbType, ref databaseIdList, ref databaseNameList, ref count);
        }
        
        /// <summary>
        /// Nothing here tracks which volumes are mounted, so unmounting an unknown id is left to
        /// the control.
        /// </summary>
        public virtual bool UnmountDatabaseVolume(string volumeId) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UnmountDatabaseVolume", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.UnmountDatabaseVolume(volumeId);
        }
        
        /// <summary>
        /// This returns the volume id string that the other database methods take as volumeId.
        /// </summary>
        public virtual string MountDatabaseVolume(string filename, int flags) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MountDatabaseVolume", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // flags is an int with no constants defined here, and the returned string is not
            // validated, so it should be checked before being passed on.
            return this.ocx.MountDatabaseVolume(filename, flags);
        }
        
        /// <summary>
        /// Returns the control's bool; the wrapper stores no error text of its own to clear.
        /// </summary>
        public virtual bool ResetErrorMessages() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ResetErrorMessages", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ResetErrorMessages();
        }
        
        /// <summary>
        /// Returns the control's error string unchanged; this wrapper adds nothing to it.
        /// </summary>
        public virtual string GetErrorMessage() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetErrorMessage", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetErrorMessage();
        }
        
        /// <summary>
        /// Same outputs as GetFileListEx, without the trailing options string.
        /// </summary>
        public virtual bool GetFileList(string path, ref object fileList, ref object typeList, ref object count) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetFileList", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetFileList(path, ref fileList, ref typeList, ref count);
        }
        
        /// <summary>
        /// All four values come back as VARIANTs by reference and are valid only when the call
        /// returns true.
        /// </summary>
        public virtual bool GetBatteryInfo(ref object batteryFlag, ref object batteryLifePercent, ref object batteryLifeTime, ref object batteryFullLifeTime) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetBatteryInfo", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // Four separate ref variables are required even when only one value is wanted.
            return this.ocx.GetBatteryInfo(ref batteryFlag, ref batteryLifePercent, ref batteryLifeTime, ref batteryFullLifeTime);
        }
        
        /// <summary>
        /// No arguments; the int is returned as is, with no mapping in this class.
        /// </summary>
        public virtual int GetDeviceProcessorType() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetDeviceProcessorType", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDeviceProcessorType();
        }
        
        /// <summary>
        /// This is a call on the control, not a version value of this wrapper.
        /// </summary>
        public virtual string GetVersion() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVersion", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVersion();
        }
        
        /// <summary>
        /// The whole command line is one string here, whereas StartApplicationEx takes the name and
        /// the parameters separately.
        /// </summary>
        public virtual bool StartApplication(string commandLine) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StartApplication", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.StartApplication(commandLine);
        }
        
        /// <summary>
        /// The overwrite flag is a short here but a bool in PullFile, CopyFile and MoveFile, so the
        /// types cannot be swapped between calls.
        /// </summary>
        public virtual bool PushFile(string sourcePath, string devicePath, short overwriteFlag) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PushFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // overwriteFlag is forwarded as a 16-bit short, so any short value the caller passes
            // reaches the control.
            return this.ocx.PushFile(sourcePath, devicePath, overwriteFlag);
        }
        
        /// <summary>
        /// The device path comes first and the local destination second, as in PullFileEx.
        /// </summary>
        public virtual bool PullFile(string devicePath, string destinationPath, bool overwriteFlag) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PullFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.PullFile(devicePath, destinationPath, overwriteFlag);
        }
        
        /// <summary>
        /// The single-argument form of RemoveDirectoryEx, without the options string.
        /// </summary>
        public virtual bool RemoveDirectory(string directoryName) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RemoveDirectory", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.RemoveDirectory(directoryName);
        }
        
        /// <summary>
        /// Forwards directoryName only; this class has no form of it that takes options.
        /// </summary>
        public virtual bool MakeDirectory(string directoryName) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MakeDirectory", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.MakeDirectory(directoryName);
        }
        
        /// <summary>
        /// The plain form of DeleteFileEx; filename goes across unchanged.
        /// </summary>
        public virtual bool DeleteFile(string filename) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeleteFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DeleteFile(filename);
        }
        
        /// <summary>
        /// The source comes first and the destination second; both are strings, so a swap compiles
        /// silently.
        /// </summary>
        public virtual bool CopyFile(string sourceFile, string destinationFile, bool overwriteFlag) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CopyFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CopyFile(sourceFile, destinationFile, overwriteFlag);
        }
        
        /// <summary>
        /// Same argument order and bool overwrite flag as CopyFile.
        /// </summary>
        public virtual bool MoveFile(string sourceFile, string destinationFile, bool overwriteFlag) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MoveFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.MoveFile(sourceFile, destinationFile, overwriteFlag);
        }
        
        /// <summary>
        /// This ends the session opened by InitializeConnection.
        /// </summary>
        public virtual bool TerminateConnection() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TerminateConnection", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The wrapper neither clears ocx nor detaches events here, so ocx and the event sink
            // stay in place after this call.
            return this.ocx.TerminateConnection();
        }
        
        /// <summary>
        /// Device operations depend on the session this opens; the method's result reports whether
        /// the connection was set up.
        /// </summary>
        public virtual bool InitializeConnection() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("InitializeConnection", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // A false result does not throw, and later calls are forwarded either way, so callers
            // must check this bool themselves.
            return this.ocx.InitializeConnection();
        }

        /// <summary>
        /// AxHost calls this once the control exists; it wires up event delivery, and any failure
        /// here is silent rather than thrown to the caller.
        /// </summary>
        protected override void CreateSink() {
            // Both assignments sit in one try, so if the cookie fails, eventMulticaster is left
            // set while cookie stays null.
            try {
                // The multicaster is built before the cookie because the connection point needs a
                // sink object to forward events into; it holds this control and forwards each
                // event to the matching RaiseOn method.
                this.eventMulticaster = new AxTalleraCETPxEventMulticaster(this);
                // The cookie connects the sink to the control's event interface; if this throws,
                // the exception is swallowed, so no events reach any handler and nothing reports
                // the failure.
                this.cookie = new Stubs.AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(SymeNo._DTalleraCETPxEvents));
            }
            catch (System.Exception ) {
            }
        }
        
        /// <summary>
        /// Called by AxHost when the control is torn down, to stop event delivery before the
        /// control is released.
        /// </summary>
        protected override void DetachSink() {
            // Only the cookie is touched here; eventMulticaster and ocx keep their values after
            // detaching.
            try {
                // If CreateSink failed, cookie is still null and this call throws; the catch
                // swallows that, so detaching is never an error.
                this.cookie.Disconnect();
            }
            catch (System.Exception ) {
            }
        }
        
        /// <summary>
        /// AxHost calls this once the underlying control is created; until it succeeds, ocx is null
        /// and every wrapper method below throws.
        /// </summary>
        protected override void AttachInterfaces() {
            // GetOcx comes from the base class. The cast is the only step here, so no events are
            // connected; that is left to CreateSink.
            try {
                // If the cast fails, the exception is swallowed and ocx stays null, so every later
                // method call throws InvalidActiveXStateException instead of failing here.
                this.ocx = ((SymeNo._DTalleraCETPx)(this.GetOcx()));
            }
            catch (System.Exception ) {
            }
        }
        
        /// <summary>
        /// The RaiseOn methods are invoked by the multicaster and fire only if a handler is
        /// subscribed; with no subscribers the event is dropped.
        /// </summary>
        internal void RaiseOnConnectionEventAlt(object sender, _DTalleraCETPxEvents_ConnectionEventAltEvent e) {
            // sender and e are passed on exactly as received, so handlers see whatever sender the
            // caller of this method supplied.
            if ((this.ConnectionEventAlt != null)) {
                this.ConnectionEventAlt(sender, e);
            }
        }
        
        /// <summary>
        /// Subscribed delegates run in order; if one throws, later handlers do not run and the
        /// exception goes back to the caller of this method.
        /// </summary>
        internal void RaiseOnConnectionEvent(object sender, _DTalleraCETPxEvents_ConnectionEventEvent e) {
            if ((this.ConnectionEvent != null)) {
                this.ConnectionEvent(sender, e);
            }
        }
        
        /// <summary>
        /// These methods are internal, so only code in this assembly, such as the multicaster, can
        /// raise PostFileTouch.
        /// </summary>
        internal void RaiseOnPostFileTouch(object sender, _DTalleraCETPxEvents_PostFileTouchEvent e) {
            if ((this.PostFileTouch != null)) {
                this.PostFileTouch(sender, e);
            }
        }
        
        internal void RaiseOnPreFileTouch(object sender, _DTalleraCETPxEvents_PreFileTouchEvent e) {
            if ((this.PreFileTouch != null)) {
                this.PreFileTouch(sender, e);
            }
        }
        
        /// <summary>
        /// Adding an event means adding the event, a RaiseOn method here and a matching call into
        /// it from the multicaster; every event follows the same pattern.
        /// </summary>
        internal void RaiseOnTouchInfo(object sender, _DTalleraCETPxEvents_TouchInfoEvent e) {
            if ((this.TouchInfo != null)) {
                this.TouchInfo(sender, e);
            }
        }
        
        internal void RaiseOnDeleteInfo(object sender, _DTalleraCETPxEvents_DeleteInfoEvent e) {
            if ((this.DeleteInfo != null)) {
                this.DeleteInfo(sender, e);
            }
        }
        
        /// <summary>
        /// The Pre events are raised before a file operation and the matching Post events after it.
        /// </summary>
        internal void RaiseOnPreFilePush(object sender, _DTalleraCETPxEvents_PreFilePushEvent e) {
            // Handlers run before this method returns, so a slow handler holds up whoever called
            // it.
            if ((this.PreFilePush != null)) {
                this.PreFilePush(sender, e);
            }
        }
        
        internal void RaiseOnPreFilePull(object sender, _DTalleraCETPxEvents_PreFilePullEvent e) {
            if ((this.PreFilePull != null)) {
                this.PreFilePull(sender, e);
            }
        }
        
        internal void RaiseOnPreFileMove(object sender, _DTalleraCETPxEvents_PreFileMoveEvent e) {
            if ((this.PreFileMove != null)) {
                this.PreFileMove(sender, e);
            }
        }
        
        internal void RaiseOnPreFileDelete(object sender, _DTalleraCETPxEvents_PreFileDeleteEvent e) {
            if ((this.PreFileDelete != null)) {
                this.PreFileDelete(sender, e);
            }
        }
        
        internal void RaiseOnPreFileCopy(object sender, _DTalleraCETPxEvents_PreFileCopyEvent e) {
            if ((this.PreFileCopy != null)) {
                this.PreFileCopy(sender, e);
            }
        }
        
        internal void RaiseOnPostFilePush(object sender, _DTalleraCETPxEvents_PostFilePushEvent e) {
            if ((this.PostFilePush != null)) {
                this.PostFilePush(sender, e);
            }
        }
        
        internal void RaiseOnPostFilePull(object sender, _DTalleraCETPxEvents_PostFilePullEvent e) {
            if ((this.PostFilePull != null)) {
                this.PostFilePull(sender, e);
            }
        }
        
        internal void RaiseOnPostFileMove(object sender, _DTalleraCETPxEvents_PostFileMoveEvent e) {
            if ((this.PostFileMove != null)) {
                this.PostFileMove(sender, e);
            }
        }
        
        internal void RaiseOnPostFileDelete(object sender, _DTalleraCETPxEvents_PostFileDeleteEvent e) {
            if ((this.PostFileDelete != null)) {
                this.PostFileDelete(sender, e);
            }
        }
        
        internal void RaiseOnPostFileCopy(object sender, _DTalleraCETPxEvents_PostFileCopyEvent e) {
            if ((this.PostFileCopy != null)) {
                this.PostFileCopy(sender, e);
            }
        }
        
        /// <summary>
        /// Progress events can fire many times during a single push, so handlers should return
        /// quickly.
        /// </summary>
        internal void RaiseOnFilePushProgress(object sender, _DTalleraCETPxEvents_FilePushProgressEvent e) {
            if ((this.FilePushProgress != null)) {
                this.FilePushProgress(sender, e);
            }
        }
        
        internal void RaiseOnPushInfo(object sender, _DTalleraCETPxEvents_PushInfoEvent e) {
            if ((this.PushInfo != null)) {
                this.PushInfo(sender, e);
            }
        }
        
        internal void RaiseOnFilePullProgress(object sender, _DTalleraCETPxEvents_FilePullProgressEvent e) {
            if ((this.FilePullProgress != null)) {
                this.FilePullProgress(sender, e);
            }
        }
        
        internal void RaiseOnPullInfo(object sender, _DTalleraCETPxEvents_PullInfoEvent e) {
            if ((this.PullInfo != null)) {
                this.PullInfo(sender, e);
            }
        }
        
        internal void RaiseOnMoveInfo(object sender, _DTalleraCETPxEvents_MoveInfoEvent e) {
            if ((this.MoveInfo != null)) {
                this.MoveInfo(sender, e);
            }
        }
        
        /// <summary>
        /// CopyInfo is also the designer's default event, but it is raised the same way as every
        /// other event.
        /// </summary>
        internal void RaiseOnCopyInfo(object sender, _DTalleraCETPxEvents_CopyInfoEvent e) {
            if ((this.CopyInfo != null)) {
                this.CopyInfo(sender, e);
            }
        }
    }
}
#pragma warning restore 1591
