/*
 * Wraps a SQL Server Compact database, given by a connection string, for subclasses that build SQL
 * text and get results back as Record objects, DataTables or success flags. Most calls open their
 * own connection and close it before returning. getManyRecords and startTransaction instead keep
 * an open connection in the shared con field. After getManyRecords the caller calls readNext until
 * it returns false, or calls closeConnection. The result of startTransaction goes to the
 * transaction overloads and is ended by commitTransaction or rollbackTransaction. Most failures
 * are logged and turned into false or null rather than thrown.
 */
using log4net.Config;
using System;
using System.Data;
using System.Data.Common;
using System.Data.SqlServerCe;
using System.Security.Cryptography;
using System.Text;

namespace DataAccessObject
{
    /**
     * Data Access Object Class
     */
    public class DAO
    {
        private readonly log4net.ILog logger;
        /// <summary>
        /// Holds the connection that stays open between getManyRecords and readNext, or between
        /// startTransaction and the transaction form of getSingleRecord; each of those starting
        /// calls replaces it.
        /// </summary>
        private SqlCeConnection con;
        /// <summary>
        /// Connection string used for every new connection made by getConnection.
        /// </summary>
        private string m_sConnectString;
        /// <summary>
        /// Reader left open by getManyRecords and consumed by readNext; it depends on con, so one
        /// instance can have only one multi-row query in progress.
        /// </summary>
        private SqlCeDataReader m_sqlReader;

        public DAO(string sConnectString)
        {
            logger = log4net.LogManager.GetLogger(typeof(DAO));
            m_sConnectString = sConnectString;
        }

        /**
         * Create connection to database
         */
        public SqlCeConnection getConnection()
        {
            try
            {
                logger.Info("Getting DB Connection");
                // Returns an unopened connection, which callers open and close themselves. If the
                // constructor throws, the error is logged and null is returned.
                return new SqlCeConnection(m_sConnectString);
            }
            catch (Exception e)
            {
                logger.Error("Error in getConnection: " + e.Message);
            }
            return null;
        }

        /**
         * Create a database
         */
        public bool CreateDatabase(string sDatabase)
        {
            try
            {
                // sDatabase is a connection string, not a path; the engine creates the file it
                // names. Any failure returns false without logging.
                using (SqlCeEngine engine = new SqlCeEngine(sDatabase))
                    engine.CreateDatabase();
                return true;
            }
            catch (Exception)
            {
            }
            return false;
        }

        /**
         * Does Database exist
         */
        public bool DoesDatabaseExist(string sDatabase)
        {
            using (SqlCeConnection sqlCeCon = new SqlCeConnection(sDatabase))
            {
                // Database gives the data source file named by the connection string, so existence
                // is checked on disk without opening the connection.
                if (!System.IO.File.Exists(sqlCeCon.Database))
                {
                    return false;
                }
                else
                {
                    return true;
                }
            }
        }

        /**
         * Get next record in list
         */
        public bool readNext(ref Record rRec)
        {
            try
            {
                // Reads from the reader left by getManyRecords. Each row replaces rRec, and when
                // false is returned rRec keeps its previous value.
                if (m_sqlReader.Read())
                {
                    rRec = ReaderToRecord(m_sqlReader);
                    return true;
                }

                // Past the last row the reader and its connection are closed here, so the caller
                // needs no cleanup after a false result.
                m_sqlReader.Close();
                con.Close();
                return false;
            }
            catch (Exception e)
            {
                // Also reached when no reader has been opened; the exception is logged and false
                // is returned.
                logger.Error("Exception in readNext: " + e.Message);
                if (m_sqlReader != null)
                    m_sqlReader.Close();
                closeConnection();
                return false;
            }
        }

        /**
         * Returns multiple records
         */
        protected bool getManyRecords(string sSql)
        {
            try
            {
                // The connection goes into the shared field rather than a using block, because the
                // reader needs it open until readNext reaches the end.
                con = getConnection();
                con.Open();
                logger.Info("getManyRecords executing: " + sSql);
                SqlCeCommand cmd = new SqlCeCommand(sSql, con);
                m_sqlReader = cmd.ExecuteReader();
                if (m_sqlReader != null)
                    return true;
            }
            catch (Exception e)
            {
                logger.Error("Exception in getManyRecords: " + e.Message);
                // On failure the connection is closed here, so a false result needs no cleanup by
                // the caller.
                closeConnection();
            }
            return false;
        }

        /**
         * Start a transaction. Its statements run on its own connection, which commit and
         * rollback close.
         */
        public object startTransaction()
        {
            // The opened connection is also stored in con, which the transaction form of
            // getSingleRecord uses for its command.
            con = getConnection();
            con.Open();
            // Returned as object; callers hand it back unchanged to executeNonQuery,
            // getSingleRecord, commitTransaction or rollbackTransaction.
            return con.BeginTransaction();
        }

        /**
         * Close connection. Used when calling getManyRecords by itself
         */
        protected void closeConnection()
        {
            try
            {
                // Exceptions here, including those from a null con, are logged rather than thrown.
                con.Close();
            }
            catch (Exception e)
            {
                logger.Error("Exception in closeConnection: " + e.Message);
            }
            finally
            {
                if (con != null)
                    con.Close();
            }
        }

        /**
         * Commit current transaction
         */
        public bool commitTransaction(object oTransaction)
        {
            SqlCeTransaction trans = (SqlCeTransaction)oTransaction;
            // The connection is taken before committing so the finally block can close it whatever
            // the outcome of Commit.
            DbConnection transCon = trans.Connection;
            try
            {
                trans.Commit();
                return true;
            }
            catch (Exception e)
            {
                logger.Error("Exception in commitTransaction: " + e.Message);
            }
            finally
            {
                // Closed on success and failure alike, so the transaction object cannot be used
                // after this call.
                transCon.Close();
            }
            return false;
        }

        /**
         * Rollback current transaction
         */
        public bool rollbackTransaction(object oTransaction)
        {
            SqlCeTransaction trans = (SqlCeTransaction)oTransaction;
            // Same order as commitTransaction: the connection is captured first and closed in
            // finally, even when Rollback throws.
            DbConnection transCon = trans.Connection;
            try
            {
                trans.Rollback();
                return true;
            }
            catch (Exception e)
            {
                logger.Error("Exception in rollbackTransaction: " + e.Message);
                return false;
            }
            finally
            {
                transCon.Close();
            }
        }

        /**
         * Executes a non-query sql statement inside the given transaction, or alone without one
         */
        protected bool executeNonQuery(string sSql, object oTransaction)
        {
            // A null transaction falls back to the overload that runs on its own short-lived
            // connection.
            if (oTransaction == null)
                return executeNonQuery(sSql);
            try
            {
                int iRows;
                SqlCeTransaction trans = (SqlCeTransaction)oTransaction;
                using (SqlCeCommand cmd = new SqlCeCommand(sSql, (SqlCeConnection)trans.Connection, trans))
                    iRows = cmd.ExecuteNonQuery();

                // Only a non-negative row count counts as success; an UPDATE that matches 0 rows
                // still returns true.
                if (iRows >= 0)
                    return true;
                else
                    return false;
            }
            catch (Exception e)
            {
                // A failure here leaves the transaction open, and the caller decides whether to
                // roll it back.
                logger.Error("Exception in executeNonQuery(Transaction): " + e.Message);
                return false;
            }

        }

        /**
         * Executes a non-query sql statement
         */
        protected bool executeNonQuery(string sSql)
        {
            try
            {
                int iRows;
                // This local con shadows the field, so a standalone statement leaves any reader or
                // transaction in progress untouched.
                using (SqlCeConnection con = getConnection())
                {
                    con.Open();
                    logger.Info("executeNonQuery executing: " + sSql);
                    using (SqlCeCommand cmd = new SqlCeCommand(sSql, con))
                    {
                        iRows = cmd.ExecuteNonQuery();
                        con.Close();
                    }
                }
                if (iRows >= 0)
                    return true;
                else
                    return false;
            }
            catch (Exception e)
            {
                logger.Error("Exception in executeNonQuery: " + e.Message);
                return false;
            }
        }

        /**
         * Returns a single record
         */
        protected Record getSingleRecord(string sSql, object oTransaction)
        {
            try
            {
                logger.Info("getSingleRecord (Transaction) executing: " + sSql);
                // The command runs on the con field together with the given transaction. The
                // connection is neither opened nor closed here, so it relies on startTransaction
                // having opened it.
                using (SqlCeCommand cmd = new SqlCeCommand(sSql, con, (SqlCeTransaction)oTransaction))
                using (SqlCeDataReader reader = cmd.ExecuteReader())
                {
                    // Only the first row is converted and later rows are ignored. No rows and an
                    // exception both give null.
                    if (reader.Read())
                    {
                        logger.Info("Found reader record... converting to record");
                        Record rRec = ReaderToRecord(reader);
                        reader.Close();
                        return rRec;
                    }
                    else
                    {
                        logger.Info("Sql returned no results!");
                        return null;
                    }
                }
            }
            catch (Exception e)
            {
                logger.Error("Exception in DAO.getSingleRecord(Transaction): " + e.Message);
            }
            return null;
        }

        /**
         * Returns a datatable
         */
        protected DataTable getTable(string sSql)
        {
            // Unlike the other queries, nothing is caught here: errors while opening or filling
            // propagate to the caller.
            using (SqlCeConnection con = getConnection())
            {
                con.Open();
                logger.Info("getTable executing: " + sSql);
                using (SqlCeCommand cmd = new SqlCeCommand(sSql, con))
                {
                    SqlCeDataAdapter da = new SqlCeDataAdapter();
                    da.SelectCommand = cmd;
                    DataTable dt = new DataTable();
                    // The invariant locale makes the table's string comparisons and formatting
                    // independent of the thread's culture.
                    dt.Locale = System.Globalization.CultureInfo.InvariantCulture;
                    da.Fill(dt);
                    con.Close();
                    return dt;
                }
            }

        }

        /**
         * Returns a single record
         */
        protected Record getSingleRecord(string sSql)
        {
            try
            {
                using (SqlCeConnection con = getConnection())
                {
                    con.Open();
                    logger.Info("getSingleRecord executing: " + sSql);
                    using(SqlCeCommand cmd = new SqlCeCommand(sSql, con))
                    using(SqlCeDataReader reader = cmd.ExecuteReader())
                    {
                        Record rRec;
                        // Only the first row is used. Null means either no rows or an exception,
                        // and the caller cannot tell the two apart.
                        if (reader.Read())
                        {
                            logger.Info("Found reader record... converting to record");
                            rRec = ReaderToRecord(reader);
                            reader.Close();
                        }
                        else
                        {
                            logger.Info("Sql returned no results!");
                            rRec = null;
                        }

                        con.Close();
                        return rRec;
                    }
                }
            }
            catch (Exception e)
            {
                logger.Error("Exception in DAO.getSingleRecord: " + e.Message);
            }
            return null;
        }

        /**
         * Convert SqlServer Reader into a record object
         */
        protected Record ReaderToRecord(SqlCeDataReader reader)
        {
            try
            {
                int iFields = reader.FieldCount;
                Record rRec = new Record();
                // Each column becomes a field named after the column. If two columns share a name,
                // for example a join selecting id twice, setFieldValue overwrites and the later
                // column wins. Database nulls are stored as DBNull.Value.
                for (int i = 0; i <= iFields - 1; i++)
                {
                    rRec.setFieldValue(reader.GetName(i), reader.GetValue(i));
                }

                return rRec;
            }
            catch (Exception e)
            {
                logger.Error("Exception in ReaderToRecord: " + e.Message);
                // On failure null is returned, so readNext and getSingleRecord then hand back null
                // as the record.
                return null;
            }
        }

        /**
         * Hashes given string
         */
        protected string Hash(string sStrToHash)
        {
            try
            {
                SHA1CryptoServiceProvider x = new SHA1CryptoServiceProvider();
                // SHA-1 of the ASCII bytes gives 20 bytes, encoded as a 28-character Base64
                // string. ASCII encoding turns each non-ASCII character into '?', so inputs that
                // differ only in such characters hash alike. A null input is logged and gives
                // null.
                return Convert.ToBase64String(x.ComputeHash(new ASCIIEncoding().GetBytes(sStrToHash)));
            }
            catch (Exception e)
            {
                logger.Error("Exception in Hash: " + e.Message);
            }
            return null;
        }

        /**
         * Cleans a field by stripping out characters that cannot be in a database
         */
        protected string CleanField(string sField)
        {
            // Quotes are removed rather than escaped, so O'Brien becomes OBrien. A null field
            // throws here.
            sField = sField.Replace("'", "");
            sField = sField.Replace("\"", "");
            return sField;
        }
    }
}
