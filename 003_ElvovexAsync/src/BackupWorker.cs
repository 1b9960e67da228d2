using System;
using System.Collections.Generic;
using System.IO;
using System.Threading;

namespace Elvovex.Async
{
	/// <summary>
	/// Backs up SourceDatabaseFile once per size-based period and keeps a size-based number of
	/// copies.
	/// </summary>
	public abstract class BackupWorker : Worker
	{
		private const int BACKUP_MAX_PERIOD = 86400000; // 24 hours
		private const int BACKUP_ARCHIVE_FILES_COUNT = 5;
		private const int INITIAL_DELAY = 240000; //4 minutes
		/// <summary>
		/// Rises once per backup; each DoWork result carries it, or 0 when no backup was due.
		/// </summary>
		private long backupID;
		
		public BackupWorker(FileInfo sourceDatabaseFile, string connectionString)
			: base()
		{
			ConnectionString = connectionString;
			SourceDatabaseFile = sourceDatabaseFile;
			// Must come after SourceDatabaseFile is set, since outside Windows the folder is
			// derived from it.
			SetBackupFolder();
			InitialDelay = INITIAL_DELAY;
		}
		
		public DirectoryInfo BackupFolder { get; set; }
		public FileInfo SourceDatabaseFile { get; set; }
		public string ConnectionString { get; set; }
		
		public override double InitialDelay
		{
			get
			{
				return base.InitialDelay;
			}
			
			set
			{
				base.InitialDelay = value;
			}
		}
		
		public SortedList<double, FileInfo> GetExistingBackupFiles()
		{
			SortedList<double, FileInfo> result = new SortedList<double, FileInfo>();
			double oaDate;
			
			// GetFiles in ascending order
			var backupFolderFiles = BackupFolder.GetFiles(String.Format("{0}.Database.*.bak", ApplicationName));
			
			foreach (FileInfo file in backupFolderFiles)
			{
				// Keyed by creation time, so the list is oldest first; files created at the same
				// instant keep only the first one.
				oaDate = file.CreationTime.ToOADate();
				if (!result.ContainsKey(oaDate))
					result.Add(oaDate, file);
			}

			return result;
		}
		
		/// <summary>
		/// override from Worker
		/// </summary>
		/// <returns></returns>
		public override WorkerDoneEventArgs DoWork()
		{
			WorkerDoneEventArgs result = new WorkerDoneEventArgs();
			
			if (CreateBackupIfRequired())
				result.Tag = backupID;
			else
				result.Tag = 0;
			
			return result;
		}
		
		public bool CreateBackupIfRequired()
		{
			bool result = true;
			
			long backupPeriodMilliseconds = GetBackupPeriod();
			
			foreach (KeyValuePair<double, FileInfo> entry in GetExistingBackupFiles())
				if (DateTime.Now.Subtract(entry.Value.CreationTime).TotalMilliseconds < backupPeriodMilliseconds)
				{
					result = false;
					break;
				}
			
			if (result)
				CreateBackup();
			
			return result;
		}
		
		/// <summary>
		/// Calls StartBackup and renames temporary sql backup file into final sql backup file
		/// </summary>
		public void CreateBackup()
		{
			Interlocked.Increment(ref backupID);
			
			long currentBackupID = Interlocked.Read(ref backupID);
			
			string newBackupFilename = CreateNewBackupFileName();
			
			// The backup is written under a temporary name and renamed only if it exists, so
			// unfinished files never match the *.bak pattern.
			string tmpBackupFilename = newBackupFilename + ".tmp";
			
			// Create backup into tmpBackupFilename
			StartBackup(newBackupFilename, tmpBackupFilename, currentBackupID);
			
			string filepath = Path.Combine(BackupFolder.FullName, tmpBackupFilename);
			
			if (File.Exists(filepath))
				File.Move(filepath, Path.Combine(BackupFolder.FullName, newBackupFilename));
			
			// Delete extra files
			DeleteExtraBackupFiles();
			
			// Delete unfinished backup files
			DeleteTemporaryBackupFiles();
		}

		/// <summary>
		/// Delete files over "BACKUP_ARCHIVE_FILES_COUNT"
		/// </summary>
		/// <remarks></remarks>
		public void DeleteExtraBackupFiles()
		{
			var archiveFilesCount = GetBackupArchiveFilesCount();
			var existingFiles = GetExistingBackupFiles();
			
			if (existingFiles.Count > archiveFilesCount)
			{
				// Counts how many oldest files to delete, e.g. 43 files with a limit of 40 deletes
				// indexes 2, 1, 0.
				int fileIndex = existingFiles.Count - archiveFilesCount;
				
				do {
					existingFiles.Values[fileIndex - 1].Delete();
					fileIndex -= 1;
				} while(fileIndex > 0);
			}
		}
		
		public void DeleteTemporaryBackupFiles()
		{
			// GetFiles in ascending order
			var backupFolderFiles = BackupFolder.GetFiles(String.Format("{0}.Database.*.bak.tmp", ApplicationName));
			
			foreach (FileInfo file in backupFolderFiles)
			{
				// Per-file try so one locked file does not stop the rest from being removed.
				try {
					file.Delete();
				} catch(Exception) {
					// cannot delete in progress files
					// e.g. User A is downloadign the backup file
				}
			}
		}
		
		/// <summary>
		/// Create the temporary backup file and bakcup the database into it.
		/// CreateBackup method will move the temporary backup file into final backup file after the method call.
		/// </summary>
		public virtual void StartBackup(string newBackupFilename, string tmpBackupFilename, long backupId)
		{
		}
		
		/// <summary>
		/// Create the new backup file name.
		/// </summary>
		public string CreateNewBackupFileName()
		{
			return String.Format("{0}.Database.{1}.bak",
				ApplicationName,
				DateTime.Now.ToString("yyyy-MM-dd_HH-mm-ss")
				);
		}

		/// <summary>
		/// Determine the backup period depending on the SourceDatabaseFile file size.
		/// <returns>Default BACKUP_MAX_PERIOD</returns>
		/// <remarks>
		/// Developers override the method to support basically 3 file sizes
		/// Small: i.e. &lt; 50MB
		/// Medium: i.e. 50MB &lt; x &lt; 500MB
		/// Large: i.e. &gt; 500MB
		/// 
		/// The larger the side of the SourceDatabaseFile is, the longer the backup period will be.
		/// </remarks>
		public virtual long GetBackupPeriod()
		{
			long sourceDatabaseFileSize = new FileInfo(SourceDatabaseFile.FullName).Length;

			// Up to 50 MB backs up hourly; up to 500 MB every 6 hours; larger ones daily.
			if (sourceDatabaseFileSize <= 52428800L)
				return 3600000L;
			else if (sourceDatabaseFileSize > 52428800L &&
				sourceDatabaseFileSize <= 524288000L)
				return 21600000L;

			return BACKUP_MAX_PERIOD;
		}

		/// <summary>
		/// Determine the backup files count to store depending on the SourceDatabaseFile file size.
		/// <returns>Default BACKUP_ARCHIVE_FILES_COUNT</returns>
		/// <remarks>
		/// Developers override the method to support basically 3 file sizes
		/// Small: i.e. &lt; 50MB
		/// Medium: i.e. 50MB &lt; x &lt; 500MB
		/// Large: i.e. &gt; 500MB
		/// 
		/// The larger the side of the SourceDatabaseFile is, the less the count of the backup files will be maintained.
		/// </remarks>
		public virtual int GetBackupArchiveFilesCount()
		{
			long sourceDatabaseFileSize = new FileInfo(SourceDatabaseFile.FullName).Length;
			
			// Up to 50 MB keeps 40 copies; up to 500 MB keeps 10; larger ones keep 5.
			if (sourceDatabaseFileSize <= 52428800L)
				return 40;
			else if (sourceDatabaseFileSize > 52428800L &&
				sourceDatabaseFileSize <= 524288000L)
				return 10;
			return BACKUP_ARCHIVE_FILES_COUNT;
		}
		
		/// <summary>
		/// Determine the location of the backup folder.
		/// <returns>Default Environment.ApplicationData location</returns>
		/// </summary>
		public virtual void SetBackupFolder()
		{
			DirectoryInfo directory;
			string backupFolderFullPath;
			// On Windows backups go under AppData by ApplicationName; elsewhere next to the
			// database file.
			if (Environment.OSVersion.VersionString.Contains("Windows")) {
				directory = new DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData));
				backupFolderFullPath = Path.Combine(directory.FullName, this.ApplicationName);
			}
			else {
				directory = new DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.Personal));
				backupFolderFullPath = SourceDatabaseFile.DirectoryName;
			}

			backupFolderFullPath = Path.Combine(backupFolderFullPath, "Backup");
			
			BackupFolder = new DirectoryInfo(backupFolderFullPath);
			
			CreateBackupFolder();
		}

		/// <summary>
		/// Create directory for the backup folder path.
		/// </summary>
		public virtual void CreateBackupFolder()
		{
			if (Directory.Exists(BackupFolder.FullName) == false)
				Directory.CreateDirectory(BackupFolder.FullName);
		}
	}
}
