/*
 * Writes timestamped, tab-separated lines to up to three separate log files: activity, error and
 * debug. Setting a file-name property opens that file's writer, and every write method first asks
 * CheckLog whether the writer exists, so output for an unopened log is silently dropped. Activity
 * and error lines share the layout time, message code, uid, text, with "000" and "NO_UID" used
 * when the caller gives no code or uid. CloseLogs ends the session by flushing and closing
 * whichever writers were opened.
 */
using System;
using System.IO;

namespace Evvotra
{
    class DefaultLogOutput
    {
        /// <summary>
        /// These names start empty and are set either by the constructor or by the properties, but
        /// only the property setters open a file.
        /// </summary>
        private string m_debugLog = "";
        private string m_activityLog = "";
        private string m_errorLog = "";
        /// <summary>
        /// Each writer stays null until its property is given a non-empty name, and CheckLog treats
        /// null as "log disabled".
        /// </summary>
        private StreamWriter m_debugStream;
        private StreamWriter m_activityStream;
        private StreamWriter m_errorStream;

        public string ActivityLogFile
        {
            get
            {
                return m_activityLog;
            }
            set
            {
                m_activityLog = value;
                // An empty name is recorded but opens nothing, leaving any writer already in the
                // field untouched.
                if (value.Length > 0)
                {
                    // An existing file is appended to, so earlier entries survive a restart;
                    // otherwise a new file is created.
                    if (File.Exists(m_activityLog))
                    {
                        m_activityStream = File.AppendText(m_activityLog);
                    }
                    else
                    {
                        m_activityStream = File.CreateText(m_activityLog);
                    }
                    // AutoFlush pushes every WriteLine straight to the file, so lines are on disk
                    // even if CloseLogs is never called.
                    m_activityStream.AutoFlush = true;
                }
            }
        }

        public string ErrorLogFile
        {
            get
            {
                return m_errorLog;
                
            }
            set
            {
                m_errorLog = value;
                if (value.Length > 0)
                {
                    if (File.Exists(m_errorLog))
                    {
                        m_errorStream = File.AppendText(m_errorLog);
                    }
                    else
                    {
                        m_errorStream = File.CreateText(m_errorLog);
                    }
                    m_errorStream.AutoFlush = true;
                }
            }
            
        }


        public string DebugLogFile
        {
            get
            {
                return m_debugLog;
            }
            set
            {
                m_debugLog = value;
                if (value.Length > 0)
                {
                    if (File.Exists(m_debugLog))
                    {
                        m_debugStream = File.AppendText(m_debugLog);
                    }
                    else
                    {
                        m_debugStream = File.CreateText(m_debugLog);
                    }
                    m_debugStream.AutoFlush = true;
                }
            }
        }

        /// <summary>
        /// Example: WriteLogOutput("started") writes the current time, then tab, "000", tab,
        /// "NO_UID", tab, "started"; DateTime.Now is formatted with the current culture.
        /// </summary>
        public void WriteLogOutput(string logoutput)
        {
            if (CheckLog(m_activityStream))
            {
                m_activityStream.WriteLine(DateTime.Now + "\t" + "000" + "\t" + "NO_UID" + "\t" + logoutput);
            }
        }

        public void WriteLogOutput(string uid, string msgCode, string logoutput)
        {
            if (CheckLog(m_activityStream))
            {
                m_activityStream.WriteLine(DateTime.Now + "\t" + msgCode + "\t" + uid + "\t" + logoutput);
            }
        }

        public void WriteLogOutput(string uid, string logoutput)
        {
            if (CheckLog(m_activityStream))
            {
                m_activityStream.WriteLine(DateTime.Now + "\t" + "000" + "\t" + uid + "\t" + logoutput);
            }
        }

        /// <summary>
        /// BitConverter.ToString joins the bytes with hyphens, so { 0x0A, 0xFF } becomes "0A-FF"; a
        /// null array leaves the text column empty.
        /// </summary>
        public void WriteLogOutput(string uid, byte[] streamOutput)
        {
            if (CheckLog(m_activityStream))
            {
                // The byte array is written as its contents, as hex pairs.
                m_activityStream.WriteLine(DateTime.Now + "\t" + "000" + "\t" + uid + "\t" + (streamOutput == null ? "" : BitConverter.ToString(streamOutput)));
            }
        }

        /// <summary>
        /// Debug lines carry only time and text, without the code and uid columns that the other
        /// logs have.
        /// </summary>
        public void WriteDebugOutput(string output)
        {
             if (CheckLog(m_debugStream))
             {
                 m_debugStream.WriteLine(DateTime.Now + "\t" + output);
             }
        }

        /// <summary>
        /// Uses the same four-column layout as the activity overloads, but writes to the error
        /// file.
        /// </summary>
        public void WriteErrorOutput(string uid, string logoutput)
        {
            if (CheckLog(m_errorStream))
            {
                m_errorStream.WriteLine(DateTime.Now + "\t" + "000" + "\t" + uid + "\t" + logoutput);

            }
        }

        public void WriteErrorOutput(string uid, string msgCode, string logoutput)
        {
            if (CheckLog(m_errorStream))
            {
                m_errorStream.WriteLine(DateTime.Now + "\t" + msgCode + "\t" + uid + "\t" + logoutput);

            }
        }

        public void WriteErrorOutput(string uid, byte[] streamOutput)
        {
            if (CheckLog(m_errorStream))
            {
                m_errorStream.WriteLine(DateTime.Now + "\t" + "000" + "\t" + uid + "\t" + (streamOutput == null ? "" : BitConverter.ToString(streamOutput)));

            }
        }

        public void WriteErrorOutput(string logoutput)
        {
            if (CheckLog(m_errorStream))
            {
                m_errorStream.WriteLine(DateTime.Now + "\t" + "000" + "\t" + "NO_UID" + "\t" + logoutput);
            }
        }

        public DefaultLogOutput()
        {
            
        }

        /// <summary>
        /// Only stores the names; no writer is opened here, so every write is dropped until the
        /// matching property setter runs.
        /// </summary>
        public DefaultLogOutput(string actLogName, string errLogName, string dbgLogName)
        {
            m_activityLog = actLogName;
            m_errorLog = errLogName;
            m_debugLog = dbgLogName;
        }

        /// <summary>
        /// Returns true exactly when the writer is non-null; it does not tell whether the writer
        /// has been closed.
        /// </summary>
        private bool CheckLog(StreamWriter fileStream)
        {
            bool returnval = false;
            if (fileStream != null)
            {
                returnval = true;
            }
            return returnval;
        }

        /// <summary>
        /// All three writers are flushed before any is closed, and a log that was never opened is
        /// skipped.
        /// </summary>
        public void CloseLogs()
        {
            if (CheckLog(m_debugStream)) m_debugStream.Flush();
            if (CheckLog(m_activityStream)) m_activityStream.Flush();
            if (CheckLog(m_errorStream)) m_errorStream.Flush();
            if (CheckLog(m_debugStream)) m_debugStream.Close();
            if (CheckLog(m_activityStream)) m_activityStream.Close();
            if (CheckLog(m_errorStream)) m_errorStream.Close();
        }

    }
}
