// Stand-in for the Windows CE device and its ActiveX control TalleraCETPx (CLSID
// af0188d2-c98b-41de-833f-b6d2b88c4ae9): the device's storage is a folder of this machine named by
// the environment variable GALDARO_DEVICE_DIR, with device paths such as "\My Documents\Notes"
// under it. The members the program calls work on that folder and raise the control's events
// through its connection point; every other member throws NotSupportedException.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using SymeNo;

namespace Stubs
{
    /// <summary>
    /// Stands in for the device control over a folder of this machine, reached by the device paths
    /// that the path helpers map. AxHost's GetOcx finds this class by its Guid attribute and
    /// creates it. ConnectionPointCookie then asks FindConnectionPoint for the events interface and
    /// calls Advise on the single EventsConnectionPoint. Transfer raises each push or pull event
    /// through that connection point to every sink, on the calling thread. It raises one count
    /// event first, then for each file a progress event with the fixed value 100 followed by a
    /// result event.
    /// </summary>
    [Guid("af0188d2-c98b-41de-833f-b6d2b88c4ae9")]
    public class TalleraCETPxDevice : _DTalleraCETPx, UCOMIConnectionPointContainer
    {
        private static readonly char[] Separators = { '\\', '/' };
        private readonly EventsConnectionPoint events;

        public TalleraCETPxDevice()
        {
            events = new EventsConnectionPoint(this);
        }

        /// <summary>The device's folder, or null when the setting names no existing folder.</summary>
        private static string Root
        {
            get
            {
                string root = Environment.GetEnvironmentVariable("GALDARO_DEVICE_DIR");
                return string.IsNullOrEmpty(root) || !Directory.Exists(root) ? null : Path.GetFullPath(root).TrimEnd(Path.DirectorySeparatorChar);
            }
        }

        /// <summary>The local path of a device path ("\A\B"; "" and "\" are the root), or null without a device.</summary>
        private static string LocalPath(string devicePath)
        {
            string root = Root;
            if (root == null) return null;
            return Path.Combine(new[] { root }.Concat(devicePath.Split(Separators, StringSplitOptions.RemoveEmptyEntries)).ToArray());
        }

        /// <summary>The device path ("\A\B") of a local path under the device's folder.</summary>
        private static string DevicePath(string localPath)
        {
            return "\\" + localPath.Substring(Root.Length).Trim(Path.DirectorySeparatorChar).Replace(Path.DirectorySeparatorChar, '\\');
        }

        /// <summary>A PC path as the program joins it ("/tmp/pc\*.*") with this machine's separator.</summary>
        private static string PcPath(string path)
        {
            return path.Replace('\\', Path.DirectorySeparatorChar);
        }

        /// <summary>Splits "\A\*.*" (or "*.*", "\A\") into its folder ("\A\", "", "\A\") and its name pattern.</summary>
        private static string SplitPattern(string pattern, out string folder)
        {
            int last = pattern.LastIndexOfAny(Separators);
            folder = pattern.Substring(0, last + 1);
            string name = pattern.Substring(last + 1);
            return name.Length == 0 ? "*" : name;
        }

        /// <summary>True when options ("/s /d /e") hold the flag, in either case.</summary>
        private static bool HasOption(string options, char flag)
        {
            return options != null && options.IndexOf("/" + flag, StringComparison.OrdinalIgnoreCase) >= 0;
        }

        /// <summary>The entries of a local folder whose names match pattern, by name; with recurse, those of every folder beneath it too.</summary>
        private static List<FileSystemInfo> List(string folder, string pattern, bool recurse)
        {
            var directory = new DirectoryInfo(folder);
            var entries = directory.GetFileSystemInfos(pattern).OrderBy(entry => entry.Name, StringComparer.OrdinalIgnoreCase).ToList();
            if (recurse)
            {
                foreach (DirectoryInfo subfolder in directory.GetDirectories().OrderBy(entry => entry.Name, StringComparer.OrdinalIgnoreCase))
                {
                    entries.AddRange(List(subfolder.FullName, pattern, true));
                }
            }
            return entries;
        }

        /// <summary>
        /// Copies the files of a local folder that match pattern into destFolder, keeping their
        /// layout and last-write times: /s goes through subfolders, /e makes empty folders too, /d
        /// copies only a file newer than its copy. Raises the push or the pull events; true when a
        /// file was copied.
        /// </summary>
        private bool Transfer(string sourceFolder, string pattern, string destFolder, string options, bool push)
        {
            if (destFolder == null || !Directory.Exists(sourceFolder)) return false;
            sourceFolder = Path.GetFullPath(sourceFolder).TrimEnd(Path.DirectorySeparatorChar);
            bool recurse = HasOption(options, 's');
            List<FileSystemInfo> entries = List(sourceFolder, pattern, recurse);
            List<FileInfo> files = entries.OfType<FileInfo>().ToList();
            if (recurse && HasOption(options, 'e'))
            {
                foreach (DirectoryInfo folder in entries.OfType<DirectoryInfo>())
                {
                    Directory.CreateDirectory(Path.Combine(destFolder, folder.FullName.Substring(sourceFolder.Length + 1)));
                }
            }
            events.Raise(sink => { if (push) sink.PushInfo(files.Count); else sink.PullInfo(files.Count); });
            bool copied = false;
            for (int id = 0; id < files.Count; id++)
            {
                FileInfo file = files[id];
                string dest = Path.Combine(destFolder, file.FullName.Substring(sourceFolder.Length + 1));
                // Status 1: copied, 3: the source is not newer than its copy, 0: failed. Times are
                // compared in microseconds, all that a copy's time keeps here.
                int status;
                if (HasOption(options, 'd') && File.Exists(dest) && file.LastWriteTimeUtc.Ticks / 10 <= File.GetLastWriteTimeUtc(dest).Ticks / 10)
                {
                    status = 3;
                }
                else
                {
                    try
                    {
                        Directory.CreateDirectory(Path.GetDirectoryName(dest));
                        file.CopyTo(dest, true);
                        File.SetLastWriteTimeUtc(dest, file.LastWriteTimeUtc);
                        status = 1;
                        copied = true;
                    }
                    catch (Exception e) when (e is IOException || e is UnauthorizedAccessException)
                    {
                        status = 0;
                    }
                }
                string source = push ? file.FullName : DevicePath(file.FullName);
                string destination = push ? DevicePath(dest) : dest;
                events.Raise(sink => { if (push) sink.FilePushProgress(id, 100); else sink.FilePullProgress(id, 100); });
                events.Raise(sink => { if (push) sink.PostFilePush(id, source, destination, file.Length, status); else sink.PostFilePull(id, source, destination, file.Length, status); });
            }
            return copied;
        }

        public bool InitializeConnection()
        {
            return Root != null;
        }

        public bool GetFileList(string path, ref object fileList, ref object typeList, ref object count)
        {
            return GetFileListEx(path, ref fileList, ref typeList, ref count, "");
        }

        /// <summary>
        /// The entries of the folder of path ("*.*" is the root, "\A\*.*" folder \A), with /s those
        /// of all its subfolders too: fileList gets their device paths (string[]), typeList 0 for a
        /// folder and 1 for a file (int[]), count their number (int).
        /// </summary>
        public bool GetFileListEx(string path, ref object fileList, ref object typeList, ref object count, string options)
        {
            string pattern = SplitPattern(path, out string folder);
            string localFolder = LocalPath(folder);
            if (!Directory.Exists(localFolder)) return false;
            List<FileSystemInfo> entries = List(localFolder, pattern, HasOption(options, 's'));
            fileList = entries.Select(entry => DevicePath(entry.FullName)).ToArray();
            typeList = entries.Select(entry => entry is DirectoryInfo ? 0 : 1).ToArray();
            count = entries.Count;
            return true;
        }

        public bool PullFileEx(string devicePath, string destinationPath, string options)
        {
            string pattern = SplitPattern(devicePath, out string folder);
            return Transfer(LocalPath(folder), pattern, PcPath(destinationPath), options, false);
        }

        public bool PushFileEx(string sourcePath, string devicePath, string options)
        {
            string pattern = SplitPattern(PcPath(sourcePath), out string folder);
            return Transfer(folder, pattern, LocalPath(devicePath), options, true);
        }

        public bool DeleteFile(string filename)
        {
            string file = LocalPath(filename);
            if (!File.Exists(file)) return false;
            try
            {
                File.Delete(file);
                return true;
            }
            catch (Exception e) when (e is IOException || e is UnauthorizedAccessException)
            {
                return false;
            }
        }

        /// <summary>Removes an empty device folder, or with /a the folder with its contents; never the root.</summary>
        public bool RemoveDirectoryEx(string directoryName, string options)
        {
            string folder = LocalPath(directoryName);
            if (!Directory.Exists(folder) || folder == Root) return false;
            try
            {
                Directory.Delete(folder, HasOption(options, 'a'));
                return true;
            }
            catch (Exception e) when (e is IOException || e is UnauthorizedAccessException)
            {
                return false;
            }
        }

        public bool TerminateConnection() => throw new NotSupportedException();
        public bool MoveFile(string sourceFile, string destinationFile, bool overwriteFlag) => throw new NotSupportedException();
        public bool CopyFile(string sourceFile, string destinationFile, bool overwriteFlag) => throw new NotSupportedException();
        public bool MakeDirectory(string directoryName) => throw new NotSupportedException();
        public bool RemoveDirectory(string directoryName) => throw new NotSupportedException();
        public bool PullFile(string devicePath, string destinationPath, bool overwriteFlag) => throw new NotSupportedException();
        public bool PushFile(string sourcePath, string devicePath, short overwriteFlag) => throw new NotSupportedException();
        public bool StartApplication(string commandLine) => throw new NotSupportedException();
        public string GetVersion() => throw new NotSupportedException();
        public int GetDeviceProcessorType() => throw new NotSupportedException();
        public bool GetBatteryInfo(ref object batteryFlag, ref object batteryLifePercent, ref object batteryLifeTime, ref object batteryFullLifeTime) => throw new NotSupportedException();
        public string GetErrorMessage() => throw new NotSupportedException();
        public bool ResetErrorMessages() => throw new NotSupportedException();
        public string MountDatabaseVolume(string filename, int flags) => throw new NotSupportedException();
        public bool UnmountDatabaseVolume(string volumeId) => throw new NotSupportedException();
        public bool GetDatabaseList(string volumeId, int dbType, ref object databaseIdList, ref object databaseNameList, ref object count) => throw new NotSupportedException();
        public bool GetDatabaseVolumeList(ref object volumeIdList, ref object volumeNameList, ref object count) => throw new NotSupportedException();
        public int OpenDatabaseByName(string volumeId, string dbName, int sortPropId, int flags) => throw new NotSupportedException();
        public bool CloseDatabase(int dbHandle) => throw new NotSupportedException();
        public bool DatabaseSeekToBeginning(int dbHandle) => throw new NotSupportedException();
        public bool DatabaseSeekToEnd(int dbHandle) => throw new NotSupportedException();
        public bool DatabaseSeekToCeoid(int dbHandle, int ceoid) => throw new NotSupportedException();
        public int GetCurrentRecPropCount() => throw new NotSupportedException();
        public int GetCurrentRecPropId(int pos) => throw new NotSupportedException();
        public object GetCurrentRecPropValue(int pos) => throw new NotSupportedException();
        public int GetCurrentRecId() => throw new NotSupportedException();
        public int GetCurrentRecPropLen(int pos) => throw new NotSupportedException();
        public int GetCurrentRecPropFlags(int pos) => throw new NotSupportedException();
        public int ReadDatabaseRecord(int dbHandle) => throw new NotSupportedException();
        public int GetCurrentRecPropType(int pos) => throw new NotSupportedException();
        public string GetCurrentRecPropBlobStr(int pos) => throw new NotSupportedException();
        public bool CreateNewRecord(int propertyCount) => throw new NotSupportedException();
        public bool SetNewRecordProperty(int pos, int propType, object value) => throw new NotSupportedException();
        public int WriteDatabaseRecord(int dbHandle) => throw new NotSupportedException();
        public int UpdateDatabaseRecord(int dbHandle, int recordId) => throw new NotSupportedException();
        public bool CreateNewSortSpec(int sortOrderCount) => throw new NotSupportedException();
        public bool SetSortSpec(int pos, int sortType, int flags) => throw new NotSupportedException();
        public int CreateNewDatabase(string volumeId, string dbName, int dbType, int flags) => throw new NotSupportedException();
        public bool DeleteDatabase(string volumeId, int databaseId) => throw new NotSupportedException();
        public string GetLastCeErrorMessage() => throw new NotSupportedException();
        public int GetLastCeErrorNum() => throw new NotSupportedException();
        public int GetDatabaseId(string volumeId, string dbName) => throw new NotSupportedException();
        public int DatabaseSeekFromCurrent(int dbHandle, int recordCount) => throw new NotSupportedException();
        public bool SetNewRecordPropertyEx(int pos, int propId, int propType, object value) => throw new NotSupportedException();
        public int DatabaseSeek(int dbHandle, int mode, int propId, int propType, object propValue) => throw new NotSupportedException();
        public bool SetSortSpecEx(int pos, int sortPropId, int sortType, int flags) => throw new NotSupportedException();
        public bool GetCurrentRecPropBlob(int pos, ref object data, ref object size) => throw new NotSupportedException();
        public object RegGetValue(int key, string subKeyName, string valueName) => throw new NotSupportedException();
        public bool RegSetStringValue(int key, string subKeyName, string valueName, string value) => throw new NotSupportedException();
        public bool RegSetNumValue(int key, string subKeyName, string valueName, int value) => throw new NotSupportedException();
        public bool RegSetBinaryValue(int key, string subKeyName, string valueName, ref object byteArray, int size) => throw new NotSupportedException();
        public bool RegDeleteValue(int key, string subKeyName, string valueName) => throw new NotSupportedException();
        public bool RegGetValueNameList(int key, string subKeyName, ref object valueNameList, ref object count) => throw new NotSupportedException();
        public bool RegDeleteSubKey(int key, string parentSubKeyName, string subKeyName) => throw new NotSupportedException();
        public bool RegGetKeyList(int key, string subKeyName, ref object keyList, ref object count) => throw new NotSupportedException();
        public int GetACLineInfo() => throw new NotSupportedException();
        public bool TouchFile(string devicePath) => throw new NotSupportedException();
        public bool GetFileLastWriteTime(string devicePath, ref object lastWriteTime) => throw new NotSupportedException();
        public bool GetSortInfo(string volumeId, int databaseId, ref object sortIdList, ref object sortTypeList, ref object sortFlagsList, ref object count) => throw new NotSupportedException();
        public bool DeleteDatabaseRecord(int dbHandle, int recordId) => throw new NotSupportedException();
        public bool StartApplicationEx(string appName, string parameters) => throw new NotSupportedException();
        public bool GetMemoryInfo(ref object total, ref object available) => throw new NotSupportedException();
        public int GetSystemMetric(int index) => throw new NotSupportedException();
        public bool DeleteFileEx(string filename, string options) => throw new NotSupportedException();
        public int OpenDatabaseByNameEx(string volumeId, string dbName, int sortPropId, int sortPropType, int flags) => throw new NotSupportedException();
        public bool DatabaseChangeSortSpec(int databaseId) => throw new NotSupportedException();
        public bool CompareDirectories(string desktopPath, string devicePath, string filter, string options, ref object fileList, ref object statusList, ref object count) => throw new NotSupportedException();
        public bool SetReadOnlyAttr(string filename, bool readOnlyFlag) => throw new NotSupportedException();
        public bool GetStorageInfo(ref object storageSize, ref object freeSpace) => throw new NotSupportedException();
        public bool VerifyFile(string filename) => throw new NotSupportedException();
        public bool VerifyDirectory(string directory) => throw new NotSupportedException();
        public int GetFileListToBuffer(string path, string options) => throw new NotSupportedException();
        public string GetBufferValue(int id, int pos) => throw new NotSupportedException();
        public int GetBufferCount() => throw new NotSupportedException();
        public void ResetBuffer() => throw new NotSupportedException();
        public void AboutBox() => throw new NotSupportedException();

        public void FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP)
        {
            if (riid != typeof(_DTalleraCETPxEvents).GUID)
            {
                throw new COMException("No connection point for " + riid, unchecked((int)0x80040200)); // CONNECT_E_NOCONNECTION
            }
            ppCP = events;
        }

        public void EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum) => throw new NotSupportedException();

        /// <summary>The control's one connection point, for _DTalleraCETPxEvents: the advised sinks by cookie.</summary>
        private sealed class EventsConnectionPoint : UCOMIConnectionPoint
        {
            private readonly UCOMIConnectionPointContainer container;
            private readonly Dictionary<int, _DTalleraCETPxEvents> sinks = new Dictionary<int, _DTalleraCETPxEvents>();
            private int lastCookie;

            public EventsConnectionPoint(UCOMIConnectionPointContainer container)
            {
                this.container = container;
            }

            /// <summary>Calls every advised sink.</summary>
            public void Raise(Action<_DTalleraCETPxEvents> call)
            {
                foreach (_DTalleraCETPxEvents sink in sinks.Values.ToList())
                {
                    call(sink);
                }
            }

            public void GetConnectionInterface(out Guid pIID)
            {
                pIID = typeof(_DTalleraCETPxEvents).GUID;
            }

            public void GetConnectionPointContainer(out UCOMIConnectionPointContainer ppCPC)
            {
                ppCPC = container;
            }

            public void Advise(object pUnkSink, out int pdwCookie)
            {
                // COM's Advise fails with CONNECT_E_CANNOTCONNECT when the sink lacks the event
                // interface. Here the cast throws InvalidCastException instead. Cookies count up
                // from 1 for each call and are never reused.
                pdwCookie = ++lastCookie;
                sinks.Add(pdwCookie, (_DTalleraCETPxEvents)pUnkSink);
            }

            public void Unadvise(int dwCookie)
            {
                // COM's Unadvise returns CONNECT_E_NOCONNECTION for a cookie that names no
                // connection. This stub ignores such a cookie, so calling Disconnect twice or
                // passing an unknown cookie passes silently.
                sinks.Remove(dwCookie);
            }

            public void EnumConnections(out UCOMIEnumConnections ppEnum) => throw new NotSupportedException();
        }
    }
}
