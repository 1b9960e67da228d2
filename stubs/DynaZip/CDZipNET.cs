// Stand-in for DynaZip's CDZipNET component (zip writer): setting ActionDZ to ADDALL zips the files
// named in ItemList into ZIPFile with System.IO.Compression.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO;
using System.IO.Compression;

/// <summary>
/// Setting ActionDZ to ADDALL runs AddAll, which splits ItemList on spaces (double quotes keep a
/// path with spaces whole), drops paths that are not existing files, and writes the rest into a new
/// ZIPFile. With NoDirectoryNamesFlag an entry is named by its file name, otherwise by its full
/// path minus the root, with forward slashes. A CompressionFactor of 0 or below stores files, 1 to
/// 4 gives Fastest and 5 or more gives Optimal. ErrorCode ends as ZR_NOFILES, ZR_CANCELED when a
/// ZipMajorStatus handler sets bCancel, ZR_FAILED on I/O errors, or ZR_OK. The other options are
/// only stored.
/// </summary>
public class CDZipNET : Component
{
    public enum DZACTION { DZ_NOACTION, DZ_UNZIP, ADDALL }
    public enum ZIPRESPONSE { ZR_OK, ZR_NOFILES, ZR_FAILED, ZR_CANCELED }
    public enum MULTIVOLCONTROL { MVC_DEFAULT }
    public enum ZIPSUBOPTION { ZSO_NONE }
    public enum MSGID { MSG_NONE }

    public delegate void ZipMajorStatusEventHandler(string ItemName, int Percent, ref int bCancel);
    public delegate void ZipMessageCallbackEventHandler(MSGID MsgID, uint mbType, int p1, int p2, ref string lpsz1, ref string lpsz2, ref int rc);

    /// <summary>Raised per file, with the share of files done in percent; a non-zero bCancel stops.</summary>
    public event ZipMajorStatusEventHandler ZipMajorStatus;
    public event ZipMessageCallbackEventHandler ZipMessageCallback;

    public CDZipNET() { }
    public CDZipNET(IContainer container) { container?.Add(this); }

    private DZACTION action;

    /// <summary>Setting ADDALL runs the zip; ErrorCode holds the outcome. Other values do nothing.</summary>
    public DZACTION ActionDZ
    {
        get => action;
        set { action = value; if (value == DZACTION.ADDALL) AddAll(); }
    }

    public ZIPRESPONSE ErrorCode { get; set; }
    public string ItemList { get; set; } = "";
    public string ZIPFile { get; set; } = "";
    public int CompressionFactor { get; set; } = 5;
    public bool NoDirectoryNamesFlag { get; set; }
    public bool MajorStatusFlag { get; set; }
    public bool MessageCallbackFlag { get; set; }

    // Options the callers set that change nothing here.
    public bool AddCommentFlag { get; set; }
    public bool AfterDateFlag { get; set; }
    public bool AllQuiet { get; set; }
    public bool BackgroundProcessFlag { get; set; }
    public string Comment { get; set; } = "";
    public bool ConvertLFToCRLFFlag { get; set; }
    public string Date { get; set; } = "";
    public bool DeleteOriginalFlag { get; set; }
    public bool DiagnosticFlag { get; set; }
    public bool DontCompressTheseSuffixesFlag { get; set; }
    public bool DosifyFlag { get; set; }
    public string EncryptCode { get; set; } = "";
    public bool EncryptFlag { get; set; }
    public string ExcludeFollowing { get; set; } = "";
    public bool ExcludeFollowingFlag { get; set; }
    public string ExtProgTitle { get; set; } = "";
    public long[] FileSizeArray { get; set; }
    public bool FixFlag { get; set; }
    public bool FixHarderFlag { get; set; }
    public bool GrowExistingFlag { get; set; }
    public string IncludeFollowing { get; set; } = "";
    public bool IncludeOnlyFollowingFlag { get; set; }
    public bool IncludeSysandHiddenFlag { get; set; }
    public bool IncludeVolumeFlag { get; set; }
    public bool LargeZIPFilesFlag { get; set; }
    public byte[] MemoryBlock { get; set; }
    public int MemoryBlockSize { get; set; }
    public bool MinorStatusFlag { get; set; }
    public MULTIVOLCONTROL MultiVolumeControl { get; set; }
    public bool NoDirectoryEntriesFlag { get; set; }
    public bool OldAsLatestFlag { get; set; }
    public bool PathForTempFlag { get; set; }
    public bool QuietFlag { get; set; }
    public bool RecurseFlag { get; set; }
    public bool RenameCallbackFlag { get; set; }
    public string StoreSuffixes { get; set; } = "";
    public string TempPath { get; set; } = "";
    public bool UseEncodedBinary { get; set; }
    public int WaitSeconds { get; set; }
    public string ZIPString { get; set; } = "";
    public ZIPSUBOPTION ZipSubOptions { get; set; }

    /// <summary>Splits a list of paths separated by spaces, where a path with spaces is in double quotes.</summary>
    internal static List<string> SplitItems(string list)
    {
        var items = new List<string>();
        string s = list ?? "";
        int i = 0;
        while (i < s.Length)
        {
            if (s[i] == ' ') { i++; continue; }
            int end;
            if (s[i] == '"') { end = s.IndexOf('"', i + 1); if (end < 0) end = s.Length; items.Add(s.Substring(i + 1, end - i - 1)); i = end + 1; }
            else { end = s.IndexOf(' ', i); if (end < 0) end = s.Length; items.Add(s.Substring(i, end - i)); i = end; }
        }
        return items;
    }

    /// <summary>Writes a new ZIPFile, making its folder when missing. Files that do not exist are left out; with none left, ErrorCode is ZR_NOFILES and no zip is written.</summary>
    private void AddAll()
    {
        List<string> files = SplitItems(ItemList).FindAll(File.Exists);
        if (files.Count == 0) { ErrorCode = ZIPRESPONSE.ZR_NOFILES; return; }
        CompressionLevel level = CompressionFactor <= 0 ? CompressionLevel.NoCompression
            : CompressionFactor < 5 ? CompressionLevel.Fastest : CompressionLevel.Optimal;
        try
        {
            Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(ZIPFile)));
            using (ZipArchive zip = new ZipArchive(File.Create(ZIPFile), ZipArchiveMode.Create))
            {
                for (int n = 0; n < files.Count; n++)
                {
                    string full = Path.GetFullPath(files[n]);
                    string entry = NoDirectoryNamesFlag ? Path.GetFileName(full) : full.Substring(Path.GetPathRoot(full).Length).Replace('\\', '/');
                    zip.CreateEntryFromFile(full, entry, level);
                    int cancel = 0;
                    if (MajorStatusFlag) ZipMajorStatus?.Invoke(entry, (n + 1) * 100 / files.Count, ref cancel);
                    if (cancel != 0) { ErrorCode = ZIPRESPONSE.ZR_CANCELED; return; }
                }
            }
            ErrorCode = ZIPRESPONSE.ZR_OK;
        }
        catch (Exception ex) when (ex is IOException || ex is UnauthorizedAccessException || ex is InvalidDataException)
        {
            ErrorCode = ZIPRESPONSE.ZR_FAILED;
        }
    }
}
