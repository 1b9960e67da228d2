/*
 * Backs up a Firebird database through the FirebirdSql services API, connecting with the inherited
 * connection string and writing the backup file into the inherited backup folder.
 */
using System.IO;
using FirebirdSql.Data.Services;

namespace Elvovex.Async
{
	public class FirebirdBackupWorker : BackupWorker
	{
		public FirebirdBackupWorker(FileInfo sourceDatabaseFile, string connectionString)
			: base(sourceDatabaseFile, connectionString)
		{
		}

		public override void StartBackup(string newBackupFilename, string tmpBackupFilename, long backupId)
		{
			FbBackup fbBackup = new FbBackup();
			fbBackup.ConnectionString = base.ConnectionString;
			fbBackup.BackupFiles.Add(new FbBackupFile(Path.Combine(BackupFolder.FullName, tmpBackupFilename), 2048));
			fbBackup.Verbose = true;
			// Tells the backup to skip limbo transactions so they do not halt it.
			fbBackup.Options = FbBackupFlags.IgnoreLimbo;
			fbBackup.Execute();
		}
	}
}
