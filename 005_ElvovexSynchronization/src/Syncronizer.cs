/*
 * Runs a Google synchronization pass whose real work comes from subclass overrides of
 * SetSyncronizationSettings, Authenticate and StartSynchronizationInternal. StartSynchronization
 * loads settings and authenticates on the first call, then keeps them until a failure sets
 * ShouldLoadSyncSettings again. In multi-user mode it first re-authenticates if the refresh token
 * changed, then runs the pass inside a Firebird transaction that locks a shared table, so
 * concurrent clients wait on that lock for up to MultiUserSyncTimeout. The base pass
 * re-authenticates after LoginInterval and clears the stop flag that StopSynchronization sets.
 */
using DotNetOpenAuth.OAuth2;
using Google.Apis.Authentication.OAuth2;
using Google.Apis.Authentication.OAuth2.DotNetOpenAuth;
using Google.Apis.Calendar.v3;
using Google.Apis.Samples.Helper;
using Google.Apis.Util;
using System;
using System.Collections.Generic;
using FirebirdSql.Data.FirebirdClient;
using System.Net;
using Google;

namespace Elvovex.Synchronization
{
    public class Syncronizer
    {
        #region - Authentication and Authorization -
        public string RefreshToken { get; set; }
        public string ConnectionString { get; set; }

        public string ApplicationName { get; set; }

        public string ClientIdentifier { get; set; }
        public string ClientSecret { get; set; }
        public bool MultiUserSync { get; set; }
        public double MultiUserSyncTimeout { get; set; }
        public string MultiUserSyncTable { get; set; }
        public bool RefreshAuthentication { get; set; }
        public DateTime LastUserLogin { get; set; }
        public double LoginInterval { get; set; }
        public bool ShouldLoadSyncSettings { get; set; }
        #endregion

        /// <summary>
        /// Guards writes of the stop flag through _StopSynchronizer.
        /// </summary>
        private bool _StopRequested;
        private object _StopSynchronizer = new object();

        public Syncronizer()
        {
            // new DateTime() is DateTime.MinValue, so until _Authenticate runs, the elapsed-time
            // check sees the login interval as long expired.
            this.LastUserLogin = new DateTime();
            // 21600 * 1000 ms = 6 hours between forced re-authentications.
            this.LoginInterval = 21600*1000;
            this.ApplicationName = "MyApp1";
            // 300000 ms = 5 minutes to wait for the multi-user table lock.
            this.MultiUserSyncTimeout = 300000;
            this.RefreshAuthentication = false;
            this.ShouldLoadSyncSettings = true;
        }

        /// <summary>
        /// Sets the ClientSecrets and ClientIdentifier. This method should populate ClientIdentifier and ClientSecret properties.
        /// </summary>
        public virtual void SetSyncronizationSettings()
        {
            return;
        }

        /// <summary>
        /// Authenticates and authorizes the current google user.
        /// </summary>
        public virtual void Authenticate()
        {
            return;
        }

        /// <summary>
        /// Reloading the settings has a side effect: the client identifier and secret are refreshed
        /// too. Returns true only when the override changed RefreshToken.
        /// </summary>
        private bool AuthenticationChanged()
        {
            string RT = this.RefreshToken;
            this.SetSyncronizationSettings();
            if (this.RefreshToken != RT)
                return true;
            else
            return false;
        }

        /// <summary>
        /// The name is formatted directly into SQL text, so only letters, digits, '_' and '$' pass;
        /// null or empty fails. For example "SYNC_LOCK" passes, "a;b" fails.
        /// </summary>
        private static bool IsValidTableName(string name)
        {
            if (string.IsNullOrEmpty(name))
                return false;
            foreach (char ch in name)
            {
                if (!char.IsLetterOrDigit(ch) && ch != '_' && ch != '$')
                    return false;
            }
            return true;
        }

        public SyncResults StartSynchronization()
        {
            SyncResults results = new SyncResults();
            try
            {
                // Settings are loaded once and kept until the catch block below sets this flag
                // again.
                if (this.ShouldLoadSyncSettings)
                {
                    this.SetSyncronizationSettings();
                    this._Authenticate();
                    this.ShouldLoadSyncSettings = false;
                }
                if (MultiUserSync == true)
                {
                    if (this.AuthenticationChanged())
                    {
                        this._Authenticate();
                    }
                    using (FbConnection conn = new FbConnection(this.ConnectionString))
                    {
                        conn.Open();
                        // LockTables reserves the table when the transaction starts, and Wait with
                        // WaitTimeout makes a second client block rather than fail at once.
                        FbTransactionOptions to = new FbTransactionOptions()
                        {
                            TransactionBehavior = FbTransactionBehavior.ReadCommitted | FbTransactionBehavior.Wait,
                            WaitTimeout = TimeSpan.FromMilliseconds(this.MultiUserSyncTimeout),
                            LockTables = new Dictionary<string, FbTransactionBehavior>(){
                                {this.MultiUserSyncTable, FbTransactionBehavior.LockRead}//makes table locks before transaction begins
                              }
                        };
                        FbTransaction transaction = conn.BeginTransaction(to);
                        try
                        {
                            if (!IsValidTableName(this.MultiUserSyncTable))
                                throw new ArgumentException("Invalid table name.", "MultiUserSyncTable");
                            FbCommand com = conn.CreateCommand();
                            com.CommandText = string.Format("SELECT * FROM {0} WITH LOCK", this.MultiUserSyncTable);//transaction behavior is ineffectual when table is updated with updater behavior
                            com.Transaction = transaction;
                            // Only the locking side effect matters; the returned value is
                            // discarded.
                            com.ExecuteScalar();

                            // The pass runs while the lock is held; the commit ends the
                            // transaction and lets waiting clients proceed.
                            results = this.StartSynchronizationInternal();
                            transaction.Commit();
                        }
                        finally
                        {
                            if (transaction != null)
                                transaction.Dispose();
                        }
                    }
                }
                else
                {
                    results = this.StartSynchronizationInternal();
                }
                    
            }
            catch (Exception ex)
            {
                // Forces the next call to reload the settings and authenticate again, whatever
                // step failed.
                this.ShouldLoadSyncSettings = true;
                throw ex;
            }
                
            return results;

        }

        /// <summary>
        /// Records the login time that the interval check in StartSynchronizationInternal measures
        /// against.
        /// </summary>
        private void _Authenticate()
        {
            this.Authenticate();
            this.LastUserLogin = DateTime.Now;
        }

        /// <summary>
        /// With the 6-hour default, a last login 6.5 hours ago gives 23,400,000 ms &gt; 21,600,000,
        /// so authentication runs again. The base version returns empty results.
        /// </summary>
        internal virtual SyncResults StartSynchronizationInternal()
        {
            this.StopRequested = false;
            if (this.RefreshAuthentication)
            {
                if (DateTime.Now.Subtract(this.LastUserLogin).TotalMilliseconds > this.LoginInterval)
                {
                    this._Authenticate();
                }
            }

            return new SyncResults();
        }

        /// <summary>
        /// Only sets the flag; a running pass must read StopRequested to stop, and the next pass
        /// resets it to false.
        /// </summary>
        public void StopSynchronization()
        {
            this.StopRequested = true;
        }


        /// <summary>
        /// Writes are serialized by _StopSynchronizer; reads take no lock.
        /// </summary>
        protected bool StopRequested
        {
            get
            {
                return _StopRequested;
            }
            set
            {
                lock (this._StopSynchronizer)
                {
                    this._StopRequested = value;
                }
            }
        }

    }
}
