// Stand-in for DynaZip's CDUnZipNET component (zip reader): setting ActionDZ to DUZ_UNZIP_EXTRACT
// unpacks the entries of ZIPFile that match Filespec into Destination with System.IO.Compression.
using System;
using System.ComponentModel;
using System.IO;
using System.IO.Compression;
using System.Text.RegularExpressions;

/// <summary>
/// Setting ActionDZ to DUZ_UNZIP_EXTRACT runs Extract at once. It opens ZIPFile with
/// System.IO.Compression and writes each entry whose name matches the wildcard Filespec under
/// Destination, keeping the entry's folders unless NoDirectoryNamesFlag is set. Folder entries,
/// entries that resolve outside Destination, and existing files when OverwriteFlag is off are
/// skipped. ErrorCode ends as NOFILE for a missing zip, CANCELED when a UnZipMajorStatus handler
/// sets bCancel, FAILED on I/O, access or bad-data errors, and SUCCESS otherwise. The other options
/// are only stored.
/// </summary>
public class CDUnZipNET : Component
{
    public enum DUZACTION { DUZ_NOACTION, DUZ_UNZIP_EXTRACT }
    public enum UNZIPRESPONSE { SUCCESS, NOFILE, FAILED, CANCELED }
    public enum UNZIPSUBOPTION { NONE }
    public enum MSGID { MSG_NONE }

    public delegate void UnZipMajorStatusEventHandler(string ItemName, int Percent, ref int bCancel);
    public delegate void UnZipMessageCallbackEventHandler(MSGID MsgID, uint mbType, int p1, int p2, ref string lpsz1, ref string lpsz2, ref int rc);

    /// <summary>Raised per entry extracted, with the share of entries done in percent; a non-zero bCancel stops.</summary>
    public event UnZipMajorStatusEventHandler UnZipMajorStatus;
    public event UnZipMessageCallbackEventHandler UnZipMessageCallback;

    public CDUnZipNET() { }
    public CDUnZipNET(IContainer container) { container?.Add(this); }

    private DUZACTION action;

    /// <summary>Setting DUZ_UNZIP_EXTRACT runs the extraction; ErrorCode holds the outcome.</summary>
    public DUZACTION ActionDZ
    {
        get => action;
        set { action = value; if (value == DUZACTION.DUZ_UNZIP_EXTRACT) Extract(); }
    }

    public UNZIPRESPONSE ErrorCode { get; set; }
    public string ZIPFile { get; set; } = "";
    public string Destination { get; set; } = "";
    public string Filespec { get; set; } = "";
    public bool OverwriteFlag { get; set; }
    public bool NoDirectoryNamesFlag { get; set; }
    public bool MajorStatusFlag { get; set; }
    public bool MessageCallbackFlag { get; set; }

    // Options the callers set that change nothing here.
    public bool AllQuiet { get; set; }
    public bool BackgroundProcessFlag { get; set; }
    public bool ConvertLFToCRLFFlag { get; set; }
    public string DecryptCode { get; set; } = "";
    public bool DecryptFlag { get; set; }
    public bool DiagnosticFlag { get; set; }
    public string ExtProgTitle { get; set; } = "";
    public bool FreshenFlag { get; set; }
    public byte[] MemoryBlock { get; set; }
    public int MemoryBlockSize { get; set; }
    public bool MinorStatusFlag { get; set; }
    public bool NoDirectoryItemsFlag { get; set; }
    public bool QuietFlag { get; set; }
    public bool RecurseFlag { get; set; }
    public bool RenameCallbackFlag { get; set; }
    public int ReturnCount { get; set; }
    public string ReturnString { get; set; } = "";
    public int StartingOffset { get; set; }
    public bool TestFlag { get; set; }
    public int UnZIPIndex { get; set; } = -1;
    public string UnZIPString { get; set; } = "";
    public int UnZIPStringOffset { get; set; }
    public int UnZIPStringSize { get; set; }
    public UNZIPSUBOPTION UnzipSubOptions { get; set; }
    public bool UpdateFlag { get; set; }
    public bool UseEncodedBinary { get; set; }
    public int WaitSeconds { get; set; }
    public int zi_attr { get; set; }
    public short zi_cMethod { get; set; }
    public short zi_cOption { get; set; }
    public short zi_cPathType { get; set; }
    public int zi_crc_32 { get; set; }
    public int zi_cSize { get; set; }
    public int zi_cSizeHighPart { get; set; }
    public string zi_DateTime { get; set; } = "";
    public string zi_DateTimeEx { get; set; } = "";
    public string zi_FileName { get; set; } = "";
    public int zi_Index { get; set; }
    public int zi_oSize { get; set; }
    public int zi_oSizeHighPart { get; set; }
    public int zi_resv1 { get; set; }
    public int zi_resv2 { get; set; }

    /// <summary>A wildcard spec (* and ?) as a whole-name pattern; "*.*" and an empty spec match every name.</summary>
    private static Regex SpecPattern(string spec)
    {
        spec = (spec ?? "").Trim().Trim('"');
        if (spec.Length == 0 || spec == "*.*") spec = "*";
        return new Regex("^" + Regex.Escape(spec).Replace(@"\*", ".*").Replace(@"\?", ".") + "$", RegexOptions.IgnoreCase);
    }

    private void Extract()
    {
        if (!File.Exists(ZIPFile)) { ErrorCode = UNZIPRESPONSE.NOFILE; return; }
        string dest = Path.GetFullPath(Destination.Trim().Trim('"'));
        Regex match = SpecPattern(Filespec);
        try
        {
            using (ZipArchive zip = ZipFile.OpenRead(ZIPFile))
            {
                var entries = zip.Entries;
                for (int n = 0; n < entries.Count; n++)
                {
                    ZipArchiveEntry e = entries[n];
                    if (e.Name.Length == 0 || !match.IsMatch(e.Name)) continue;
                    string target = Path.GetFullPath(Path.Combine(dest, NoDirectoryNamesFlag ? e.Name : e.FullName));
                    if (!target.StartsWith(dest, StringComparison.OrdinalIgnoreCase)) continue;
                    if (File.Exists(target) && !OverwriteFlag) continue;
                    Directory.CreateDirectory(Path.GetDirectoryName(target));
                    e.ExtractToFile(target, true);
                    int cancel = 0;
                    if (MajorStatusFlag) UnZipMajorStatus?.Invoke(e.FullName, (n + 1) * 100 / entries.Count, ref cancel);
                    if (cancel != 0) { ErrorCode = UNZIPRESPONSE.CANCELED; return; }
                }
            }
            ErrorCode = UNZIPRESPONSE.SUCCESS;
        }
        catch (Exception ex) when (ex is IOException || ex is UnauthorizedAccessException || ex is InvalidDataException)
        {
            ErrorCode = UNZIPRESPONSE.FAILED;
        }
    }
}
