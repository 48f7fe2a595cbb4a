// Stand-in for the SevenZipSharp library (a wrapper of 7z.dll), which no package registry serves.
// It keeps SevenZipSharp's names for the members the program calls and hands the reading of the
// archives (zip, rar, 7z, tar, gzip) to the SharpCompress package, so no 7z.dll is needed.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using SharpCompress.Archives;

namespace SevenZip
{
    /// <summary>Base of the extractor; SetLibraryPath names the 7z.dll that 7-Zip would load.</summary>
    public abstract class SevenZipBase : IDisposable
    {
        private static string _libraryPath;

        /// <summary>Kept for callers: SharpCompress reads the archives, so the library path is only recorded.</summary>
        public static void SetLibraryPath(string libraryPath)
        {
            _libraryPath = libraryPath;
        }

        public virtual void Dispose() { }
    }

    /// <summary>One entry of an archive, as 7-Zip lists it.</summary>
    public struct ArchiveFileInfo
    {
        public int Index { get; set; }
        /// <summary>The entry's path inside the archive, with backslashes between its parts as 7-Zip gives them.</summary>
        public string FileName { get; set; }
        public DateTime LastWriteTime { get; set; }
        public ulong Size { get; set; }
        public bool IsDirectory { get; set; }

        public override string ToString() { return FileName; }
    }

    public class FileInfoEventArgs : EventArgs
    {
        public FileInfoEventArgs(ArchiveFileInfo fileInfo)
        {
            FileInfo = fileInfo;
        }

        public ArchiveFileInfo FileInfo { get; private set; }
    }

    /// <summary>Lists an archive and extracts its entries.</summary>
    public sealed class SevenZipExtractor : SevenZipBase
    {
        private readonly string _fileName;
        private IArchive _archive;
        private List<IArchiveEntry> _entries;
        private ReadOnlyCollection<ArchiveFileInfo> _fileData;

        public event EventHandler<FileInfoEventArgs> FileExtractionStarted;

        public SevenZipExtractor(string archiveFullName)
        {
            if (string.IsNullOrEmpty(archiveFullName))
                throw new ArgumentException("The archive name is empty.", "archiveFullName");
            if (!File.Exists(archiveFullName))
                throw new ArgumentException("The archive \"" + archiveFullName + "\" does not exist.", "archiveFullName");
            _fileName = archiveFullName;
        }

        public string FileName { get { return _fileName; } }

        private IArchive Archive
        {
            get
            {
                if (_archive == null)
                {
                    try
                    {
                        _archive = ArchiveFactory.Open(_fileName);
                    }
                    catch (InvalidOperationException ex)
                    {
                        throw new SevenZipArchiveException("The archive format is not supported: " + _fileName, ex);
                    }
                    _entries = _archive.Entries.ToList();
                }
                return _archive;
            }
        }

        /// <summary>The entries in archive order; Index is each entry's place in this list.</summary>
        public ReadOnlyCollection<ArchiveFileInfo> ArchiveFileData
        {
            get
            {
                if (_fileData == null)
                {
                    var archive = Archive;
                    var list = new List<ArchiveFileInfo>(_entries.Count);
                    for (int i = 0; i < _entries.Count; i++)
                    {
                        var entry = _entries[i];
                        list.Add(new ArchiveFileInfo
                        {
                            Index = i,
                            FileName = (entry.Key ?? string.Empty).Replace('/', '\\').TrimEnd('\\'),
                            LastWriteTime = entry.LastModifiedTime ?? DateTime.MinValue,
                            Size = (ulong)Math.Max(0L, entry.Size),
                            IsDirectory = entry.IsDirectory
                        });
                    }
                    _fileData = new ReadOnlyCollection<ArchiveFileInfo>(list);
                }
                return _fileData;
            }
        }

        /// <summary>Writes the entry at index into stream.</summary>
        public void ExtractFile(int index, Stream stream)
        {
            if (stream == null) throw new ArgumentNullException("stream");
            var data = ArchiveFileData;
            if (index < 0 || index >= data.Count)
                throw new ArgumentOutOfRangeException("index", "No entry has the index " + index + ".");
            var info = data[index];
            var started = FileExtractionStarted;
            if (started != null) started(this, new FileInfoEventArgs(info));
            if (!info.IsDirectory)
                _entries[index].WriteTo(stream);
        }

        public override void Dispose()
        {
            if (_archive != null) { _archive.Dispose(); _archive = null; }
            _entries = null;
            _fileData = null;
        }
    }

    public class SevenZipArchiveException : Exception
    {
        public SevenZipArchiveException(string message, Exception inner) : base(message, inner) { }
    }
}
