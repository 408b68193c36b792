using System;

using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;
using System.Data;
using System.Runtime.CompilerServices;




namespace Evvotra
{
	/// <summary>
	/// This class can be used to create FTP clients using the .NET framework.
	/// </summary>
	[ToolboxBitmap(typeof(EvvotraFTP))]
	[LicenseProvider( typeof( EvvotraLicFileLicenseProvider ))]
    public class EvvotraFTP : Component
	{
		
#region Private members
		License m_lic;
		System.Net.Sockets.Socket tcpClient;
		System.Net.Sockets.Socket dataSocket;
		System.Timers.Timer timer;
        private bool m_abort = false;
        private bool m_busy = false;
        private string m_lastServerResponse = "";
        private int m_lastServerResponseCode = 0;
        private string m_cwd;
        private int m_dataPort;
        private string m_dataAddress;
		private int m_lastError=0;
        System.Data.DataTable m_dir;
        /// <summary>
        /// When true, the next List() fetches a fresh listing. When false, List() returns the
        /// cached m_dir.
        /// </summary>
        bool m_dirDirty = true;
        private System.Threading.Thread m_thread;
        private int m_threadAction = 0;
        private bool m_asyncResult = false;
		/// <summary>
		/// The two counters start equal. The timer raises Progress only when they differ, so a
		/// transfer resyncs them after each chunk.
		/// </summary>
		private long m_bytesTransferred=-1;
		private long m_bytesReported=-1;
		private string m_transferFilename = "";
		private int m_timeout = 10000;
		private string m_lastErrorText = "";
		private event EventHandler m_endGet;
		private event EventHandler m_endPut;
		private event EventHandler m_endList;
		private event EventHandler m_reply;
		private event ProgressEventHandler m_progress;
		private event ProgressEventHandler m_transferBegin;
		private event ProgressEventHandler m_transferComplete;
		private ThreadArgs thArgs = new ThreadArgs();
		#endregion
#region ctor / dtor
		/// <summary>
		/// Initializes a new instance of the Norsatec class
		/// </summary>
		public EvvotraFTP()
		{
			m_dirDirty=true;
			// The license is checked only at design time. At runtime m_lic stays null.
			if(LicenseManager.UsageMode != LicenseUsageMode.Runtime) m_lic = LicenseManager.Validate(typeof(Evvotra.EvvotraFTP), this );
			// Fires every 100 ms on a thread-pool thread. It drives CheckThreads, which raises
			// Progress and the End* events once a background thread has finished.
			timer = new System.Timers.Timer(100);
			timer.Elapsed += new System.Timers.ElapsedEventHandler(CheckThreads);
		}
		~EvvotraFTP()
		{
		}
		#endregion
#region Event stuff
		/// <summary>
		/// Raised when a Get (file download) operation completes.
		/// </summary>
		public event EventHandler EndGet
		{
			// Synchronized accessors lock the instance, so handlers can be added or removed from
			// any thread while the timer thread reads the delegate.
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				m_endGet+=value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				m_endGet-=value;
			}
		}

		/// <summary>
		/// Raised when a Put (file upload) operation completes.
		/// </summary>
		public event EventHandler EndPut
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				m_endPut+=value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				m_endPut-=value;
			}
		}
		/// <summary>
		/// Raised when a List operation completes.
		/// </summary>
		public event EventHandler EndList
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				m_endList+=value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				m_endList-=value;
			}
		}

		/// <summary>
		/// Raised when the server sends us a message/response.
		/// </summary>
		public event EventHandler Reply
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				m_reply+=value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				m_reply-=value;
			}
		}
		/// <summary>
		/// Raised while a Get or Put operation is progressing.
		/// </summary>
		public event ProgressEventHandler Progress
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				m_progress+=value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				m_progress-=value;
			}
		}

		/// <summary>
		/// Raised before data transfer begins
		/// </summary>
		public event ProgressEventHandler TransferBegin
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				m_transferBegin+=value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				m_transferBegin-=value;
			}
		}

		/// <summary>
		/// Raised after data transfer is complete
		/// </summary>
		public event ProgressEventHandler TransferComplete
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				m_transferComplete+=value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				m_transferComplete-=value;
			}
		}
#endregion

#region Connect/Disconnect
		/// <summary>
		/// Connects to a remote host and tries to authenticate ourselves with the server.
		/// </summary>
		/// <param name="remoteHost">remoteHost is typically a DNS hostname</param>
		/// <param name="remotePort">Typically ftp connections are to port 21</param>
		/// <param name="Username">Username is a valid username on the target machine</param>
		/// <param name="Password">Password for the username </param>
		/// <returns></returns>
		public bool Connect(string remoteHost, int remotePort, string Username, string Password)
		{
			try
			{
				// Connecting while a transfer runs is refused instead of replacing the socket
				// underneath it.
				if(m_busy) return false;
				m_abort = false;
				m_lastError=0;
				m_dirDirty=true;
				// Create a TCP/IP socket.
				tcpClient = new System.Net.Sockets.Socket (System.Net.Sockets.AddressFamily.InterNetwork, 
					System.Net.Sockets.SocketType.Stream, System.Net.Sockets.ProtocolType.Tcp );

				//Connect to the remote host.
				tcpClient.Connect (remoteHost, remotePort); 
				// Consumes the server greeting, so the next reply read belongs to USER.
				ReadReply();
				// A 4xx or 5xx reply fails the login. 331 (password needed) has a hundreds digit
				// of 3 and continues. A socket error returns -2, and -2/100 is 0, so it does not
				// count as a failure here.
				if(SendCommand("USER " + Username)/100 > 3){
					tcpClient.Close(); 
					tcpClient = null;
					return false;
				}
				
				if(SendCommand("PASS " + Password)/100 > 3){
					tcpClient.Close(); 
					tcpClient = null;
					return false;
				}
				// PWD produces a 257 reply, and ReadReply stores the quoted path in m_cwd.
				SendCommand("PWD");
				timer.Start();
			}
			catch (Exception)
			{
				tcpClient = null;
				return false;
			}

			return true;						
			
		}
		/// <summary>
		/// Cleanly disconnect from the remote server
		/// </summary>
		public void Disconnect()
		{
			if(m_busy) return;
			if(tcpClient==null) return;
			m_abort=false;
			timer.Stop();
			m_lastError=0;
			m_busy=true;
			tcpClient.Close();
			tcpClient = null;
			m_busy=false;
		}
#endregion
#region Command/Response handlers
		/// <summary>
		/// Sends a raw ftp command to the server and reads back the response.
		/// </summary>
		/// <param name="cmd">FTP command to send ex. 'LIST', 'CD'</param>
		/// <returns>server response code ex. 200,500, etc.</returns>
		public int SendCommand(string cmd)
		{
			try
			{
				// FTP commands end in CRLF. The terminator is added only when missing, so a caller
				// may pass it or leave it off.
				if(!cmd.EndsWith("\r\n")) cmd += "\r\n";
				byte[] arr = System.Text.Encoding.ASCII.GetBytes (cmd.ToCharArray());
				tcpClient.Send (arr);
				return ReadReply();
			}catch(Exception e)
			{ 
				m_lastErrorText=e.Message;
				m_lastError=-2;
				return -2;
			}
		}

		/// <summary>
		/// Parses the reply from the server after a command is executed. 
		/// This function fires the Reply event, and may also assign values
		/// to some state variables if necessary.
		/// </summary>
		/// <returns>Response code from the server ex. 200, 500, etc.</returns>
		int ReadReply()
		{
			int r=0;
			m_lastServerResponse="";
			string l;
			bool gotCode = false;
			
			do
			{
				l=ReadLine();
				if(m_abort) break;
				// An empty read before any text means the socket closed or timed out. Without this
				// check the loop would spin forever waiting for a code line.
				if(l=="" && m_lastServerResponse=="") break;
				m_lastServerResponse += l +"\n";
				// The last line should be an ftp response code in the form DDD whre D is a digit)
				// followed by a space (and then maybe some more text that we dont care about).
				gotCode = l.Length > 3 && char.IsDigit(l,0) && char.IsDigit(l,1) && char.IsDigit(l,2) &&
					l.Substring(3,1) == " ";
			}while( !gotCode );
			// If the loop ended without a code line, r stays 0.
			if(gotCode) r = int.Parse(l.Substring(0,3));
			// Reply is raised for every reply, including ones read during background transfers, so
			// handlers may run off the UI thread.
			if(m_reply!=null) m_reply(this,new EventArgs());
			// So now lets look for special response codes
			switch(r)
			{
				case 227: // Entering Passive Mode (h1,h2,h3,h4,p1,p2)
					string tmp = l;
					tmp = tmp.Substring(tmp.IndexOf("(") + 1);
					tmp = tmp.Substring(0,tmp.IndexOf(")"));
					tmp = tmp.Replace(",",".");
					string[] arr = tmp.Split('.');
					string p2 = arr[5];
					string p1 = arr[4];
					// Removes ".p1.p2" (both lengths plus two dots) so that only the address
					// remains.
					tmp = tmp.Substring(0,tmp.Length - (p2.Length + p1.Length +2)); 
					m_dataAddress = tmp;
					m_dataPort = int.Parse(p1)*256 + int.Parse(p2);
					break;
				case 257: // Current working directory response
					// 257 replies carry the path in double quotes. The text between the first two
					// quotes becomes the current directory.
					m_cwd = m_lastServerResponse;
					m_cwd = m_cwd.Substring(m_cwd.IndexOf("\"") +1);
					m_cwd = m_cwd.Substring(0, m_cwd.IndexOf("\""));
					break;
			}
			m_lastServerResponseCode = r;
			return r;
		}

		/// <summary>
		/// Called internally to read from the ControlStream.
		/// It may not get the whole response from the server all at once.
		/// </summary>
		/// <returns></returns>
		string ReadLine()
		{
			char[] lineEnd={'\r','\n'};
			byte[] arr = new Byte[4096];
			int size = 0;
			String s= "";
			try
			{
				tcpClient.ReceiveTimeout=m_timeout;
			
				
				while (true)
				{
					// Reads one byte at a time so the read stops exactly at the line end and never
					// takes bytes that belong to the next reply.
					size = tcpClient.Receive(arr,1,System.Net.Sockets.SocketFlags.None);
					if(size==0) return s.Trim(lineEnd);
					// LF is dropped. CR ends the line, so a CRLF pair is handled as one line
					// break.
					if(arr[0] == 10)  continue;
					s += System.Text.Encoding.ASCII.GetString(arr,0,size);
					if(s.EndsWith("\r")) return s.Trim(lineEnd);
					// Pumps the Windows Forms message loop during a blocking read so the UI stays
					// responsive. Through Application.DoEvents this also runs on background
					// threads.
					DoEvents();
					System.Threading.Thread.Sleep(10);
					if(m_abort)break;
				}
				
			}
			catch(Exception e)
			{ 
				m_lastErrorText=e.Message;	
			}
			// On a timeout or other socket error, returns whatever text was collected, possibly
			// empty. ReadReply treats an empty first line as the end of the reply.
			return s.Trim(lineEnd);
		}
		/// <summary>
		/// Returns the last server response.
		/// </summary>
		public string LastServerResponseText
		{
			get
			{
				return m_lastServerResponse;
			}
		}
		/// <summary>
		/// returns the code present in the last server response.
		/// </summary>
		public int LastServerResponseCode
		{
			get
			{
				return m_lastServerResponseCode;
			}
		}
#endregion

#region Directory Commands
		/// <summary>
		/// Changes or retrieves the current directory that we are in.
		/// </summary>
		public string CurrentWorkingDirectory
		{
			get
			{
				return m_cwd;
			}
			set
			{
				// Ignored when not connected, when the value is empty, or while a transfer runs. A
				// failed CWD still sends PWD, so m_cwd shows where the server actually is.
				if (tcpClient == null || value==null || value == "" || m_busy) return;
				SendCommand("CWD " + value);
				SendCommand("PWD");
				m_dirDirty = true;
			}
		}
		/// <summary>
		/// Indicates if we are connected to the remote host or not
		/// </summary>
		public bool IsConnected
		{
			get
			{
				return (tcpClient!=null);
			}
		}
		/// <summary>
		/// Checks if there are any files in the current directory matching 'mask'
		/// </summary>
		/// <param name="mask">File mask to look for, Ex: '*.txt'</param>
		/// <returns>True if they mask matches some files, False otherwise</returns>
        public bool FileExist(string mask)
        {
            System.Data.DataTable listing = List();

            if( listing == null ) return false;
			// DataTable LIKE supports * and % wildcards. Single quotes are doubled so a name like
			// O'Neil cannot break the filter expression.
			return ( listing.Select( "NAME like '" + EscapeFilterValue(mask) + "'" ).GetLength( 0 ) > 0);
		}

        private static bool IsInsideFolder(string folder, string path)
        {
            try
            {
                // The trailing separator stops a sibling such as "dir2" from matching "dir".
                // Requiring a strictly longer path rejects the folder itself.
                string baseDir = System.IO.Path.GetFullPath(folder + "/");
                string full = System.IO.Path.GetFullPath(path);
                return full.Length > baseDir.Length && full.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase);
            }
            catch (Exception)
            {
                return false;
            }
        }

        private static string EscapeFilterValue(string value)
        {
            if (value == null) return "";
            return value.Replace("'", "''");
        }

        /// <summary>
		/// Deletes a file in the current directory
		/// </summary>
		/// <param name="FileName">Name of file to delete</param>
		/// <returns>True if we were able to succesfully delete the file, False otherwise.</returns>
		public bool DeleteFile(string FileName)
		{
			if(m_busy) return false;
			return (SendCommand("DELE " + FileName)==250);
		}
		/// <summary>
		/// Renames a file in the current directory
		/// </summary>
		/// <param name="OldFileName">Name of the file to be renamed</param>
		/// <param name="NewFileName">New name of the file</param>
		/// <returns>True if we were able to successfully rename the file, False otherwise</returns>
		public bool RenameFile(string OldFileName, string NewFileName)
		{
			if(m_busy) return false;
			SendCommand("RNFR " + OldFileName);
			return (SendCommand("RNTO " + NewFileName )==250);
		}
		/// <summary>
		/// Makes a new directory
		/// </summary>
		/// <param name="DirName">Name of the directory to create</param>
		/// <returns>True if we were able to successfully create the directory, False otherwise.</returns>
		public bool MakeDirectory(string DirName)
		{
			if(m_busy) return false;
			return (SendCommand("MKD " + DirName)==257);
		}
		/// <summary>
		/// Removes(deletes) a directory.
		/// </summary>
		/// <param name="DirName">Name of the directory to be deleted or removed</param>
		/// <returns>True if we were able to successfully remove the directory, False otherwise.</returns>
		public bool RemoveDirectory(string DirName)
		{
			if(m_busy) return false;
			return (SendCommand("RMD " + DirName)==250);
		}
#endregion
#region Directory listings
		string ScanString(ref string s)
		{
			s=s.Trim();
			string r="";
			// Moves characters from the front of s into the result until it reaches a space. The
			// input must still contain a space after the token, which is why callers never use
			// this for the last field.
			while(!s.StartsWith(" "))
			{
				r+=s.Substring(0,1);
				s = s.Substring(1);
			}
			return r;
		}
		/// <summary>
		/// Returns a directory listing of the current directory.
		/// </summary>
		/// <returns>A System.Data.DataTable which contains the columns NAME, SIZE, DATE, FLAGS, OWNER and GROUP</returns>
		public System.Data.DataTable List()
		{
			// A cached listing is returned even while busy or disconnected. Only CWD, Connect or a
			// completed reload changes the cache.
			if(!m_dirDirty) return m_dir;
			if(m_busy || !IsConnected) return null;
			m_busy=true;
			m_abort=false;
			m_lastError = 0;
			// ASCII mode for listings, so the server sends CRLF line endings.
			SendCommand("TYPE A");
			SendCommand("PASV");
			// If PASV has never succeeded, this returns with m_busy still true.
			if(m_dataAddress==null) return null;
			dataSocket = new System.Net.Sockets.Socket (System.Net.Sockets.AddressFamily.InterNetwork, 
				System.Net.Sockets.SocketType.Stream, System.Net.Sockets.ProtocolType.Tcp );

			dataSocket.Connect(new System.Net.IPEndPoint(System.Net.IPAddress.Parse(m_dataAddress),m_dataPort));
			dataSocket.SendTimeout=m_timeout;
			dataSocket.ReceiveTimeout=m_timeout;
			SendCommand("LIST");
			
			string str = "";
			int size = 0;
			byte[] dataArray = new byte[65536];
			do
			{
				DoEvents();
				// The server closes the data socket when the listing is complete, and Receive
				// returns 0 at that point, which ends the loop.
				size = dataSocket.Receive (dataArray,dataArray.Length,System.Net.Sockets.SocketFlags.None);			
				if(size<1) break;
				str += System.Text.Encoding.ASCII.GetString(dataArray,0,size);
			}while(size>0);
            
			char[] lineEnd={'\r'};
			str=str.Trim(lineEnd);

			string[] lines = str.Split('\n');
			
			dataSocket.Close();
			dataSocket = null;
			// Reads the 226 completion reply only after the data socket has closed, which is the
			// order the server sends them.
			ReadReply();
			// Build datatable 
            System.Data.DataTable myTable = new System.Data.DataTable();
            myTable.Columns.Add("NAME");
			myTable.Columns.Add("SIZE");
			myTable.Columns.Add("DATE", System.Type.GetType( "System.DateTime" ));
            myTable.Columns.Add("FLAGS");
            myTable.Columns.Add("OWNER");
            myTable.Columns.Add("GROUP");
			// Parse file listings
			for(int i=0;i<lines.Length;i++)
			{
                System.Data.DataRow myRow = myTable.NewRow();
				string x = lines[i];
                string sHour="0", sMin="0";
				if(x=="") continue;
				string flag = ScanString(ref x);
				// Windows server
				if(flag.Length==8)
				{
					string sTime = ScanString(ref x);
                    string name = ScanString(ref x);
					// Converting "01-15-09" to "01/15/09" and parsing with the en-US culture reads
					// it month first, regardless of the machine's locale.
					myRow["DATE"] = DateTime.Parse(flag.Replace("-","/") + " " +sTime, new System.Globalization.CultureInfo("en-US"));
					if(name=="<DIR>")
					{
                        myRow["FLAGS"] = "d";
						// Directories have no size. "0" lets the size parse below succeed.
						name="0";
					}
					myRow["SIZE"] =int.Parse(name);
					
				}
				// Unix server
				else if(flag.Length==10)
				{
					myRow["FLAGS"] = flag;
					ScanString(ref x); // number of links
					myRow["OWNER"] =ScanString(ref x); // owner
					myRow["GROUP"] =ScanString(ref x); // group
					myRow["SIZE"] = ScanString(ref x);	// size
					string sMonth = ScanString(ref x);	// month
					string sDay = ScanString(ref x);	// day
					string sYear = ScanString(ref x);	// year or time
					// Recent entries show "HH:MM" in place of the year, and the current year is
					// assumed for them. Example: "Mar 5 14:07" becomes 5 March of this year at
					// 14:07.
					if(sYear.IndexOf(':')>0)
					{
                        sHour = sYear.Substring(0, sYear.IndexOf(':'));
                        sMin = sYear.Substring(sYear.IndexOf(':') + 1);
						sYear=DateTime.Now.Year.ToString();
					}
                    // Month abbreviations are matched in English and case-sensitively. Any other
                    // text makes the int.Parse below throw.
                    if (sMonth == "Jan") sMonth = "1";
                    if (sMonth == "Feb") sMonth = "2";
                    if (sMonth == "Mar") sMonth = "3";
                    if (sMonth == "Apr") sMonth = "4";
                    if (sMonth == "May") sMonth = "5";
                    if (sMonth == "Jun") sMonth = "6";
                    if (sMonth == "Jul") sMonth = "7";
                    if (sMonth == "Aug") sMonth = "8";
                    if (sMonth == "Sep") sMonth = "9";
                    if (sMonth == "Oct") sMonth = "10";
                    if (sMonth == "Nov") sMonth = "11";
                    if (sMonth == "Dec") sMonth = "12";
                    myRow["DATE"] = new DateTime(int.Parse(sYear), int.Parse(sMonth), int.Parse(sDay), int.Parse(sHour), int.Parse(sMin), 0);
                }
				else 
				{ 
					continue;
				}
				// What remains after the fixed fields is the name, so names containing spaces stay
				// whole. The CR left over from splitting on LF is trimmed off.
				x=x.Trim(lineEnd);
				x=x.Trim();
				if(x=="..") continue;
				if(x==".") continue;
				myRow["NAME"] = x;
				myTable.Rows.Add(myRow);
            
			}
			// The cache is marked fresh only after a complete parse. An exception during parsing
			// leaves m_busy set.
			m_dirDirty=false;
			m_dir = myTable;
			m_busy=false;
			return myTable;
		}
#endregion
        //Process action of transfer file between server and local disk
#region File Transfer commands
		/// <summary>
		/// Downloads a single file from the remote server and stores it locally. This supports simple wildcards * and ?
		/// </summary>
		/// <param name="RemoteFilename">File(s) that are to be downloaded. Ex. '*.txt'</param>
		/// <param name="LocalFilename">The file(s) will be created in the local directory with the same name they had on the remote host. This parameter is only useful if there is no wildcard in RemoteFilename</param>
		/// <param name="OffsetBytes">If greater than zero, the download resumes at this offset and the existing local file is written from there</param>
		/// <returns>True if successful, False otherwise</returns>
        public bool Get(string RemoteFilename, string LocalFilename, long OffsetBytes)
        {
            if (m_busy || !IsConnected) return false;
            m_abort = false;
            if (dataSocket != null) dataSocket.Close();

            // With a wildcard, LocalFilename supplies only the target folder. Each matching remote
            // name is downloaded into that folder through a plain recursive Get.
            if (RemoteFilename.IndexOfAny(new char[] { '*', '?' }) > -1)
            {
                LocalFilename = System.IO.Path.GetDirectoryName(LocalFilename);
                System.Data.DataTable listing = List();
                if (listing == null) return false;
                System.Data.DataRow[] r = listing.Select("NAME like '" + EscapeFilterValue(RemoteFilename) + "'");
                if (r.Length == 0) return false;
                for (int i = 0; i < r.Length; i++)
                {
                    string localPath = LocalFilename + "/" + r[i]["NAME"];
                    // Skips any listed remote name that would resolve outside the target folder,
                    // for example a name containing "..".
                    if (!IsInsideFolder(LocalFilename, localPath)) continue;
                    if (Get((string)r[i]["NAME"], localPath, 0) == false) return false;
                }
                return true;

            }
            try
            {
                m_busy = true;
                m_lastError = 0;
                // Binary mode, so the file bytes arrive unchanged.
                SendCommand("TYPE I");
                SendCommand("PASV");
                dataSocket = new System.Net.Sockets.Socket(System.Net.Sockets.AddressFamily.InterNetwork,
                        System.Net.Sockets.SocketType.Stream, System.Net.Sockets.ProtocolType.Tcp);

                dataSocket.Connect(m_dataAddress, m_dataPort);
                dataSocket.SendTimeout = m_timeout;
                dataSocket.ReceiveTimeout = m_timeout;
                System.IO.FileStream sGet;
                if (OffsetBytes > 0)
                {
                    // REST must be sent before RETR, so the server starts sending from
                    // OffsetBytes. The local file has to exist already, and writing continues at
                    // the same offset.
                    SendCommand("REST " + OffsetBytes);
                    sGet = new System.IO.FileStream(LocalFilename, System.IO.FileMode.Open);
                    sGet.Seek(OffsetBytes, System.IO.SeekOrigin.Begin);
                }
                else
                {
                    sGet = new System.IO.FileStream(LocalFilename, System.IO.FileMode.Create);
                }
                // A 3xx or higher reply to RETR means no data will come. The file is still
                // created, or truncated when not resuming.
                if (SendCommand("RETR " + RemoteFilename) / 100 > 2)
                {
                    sGet.Close();
                    if (dataSocket != null) dataSocket.Close();
                    m_busy = false;
                    return false;
                }
                m_transferFilename = LocalFilename;
                if (m_transferBegin != null) m_transferBegin(this, new ProgressEventArgs(m_transferFilename, 0));

                int size = 0;
                long appendBytes = 0;
                byte[] dataArray = new byte[4096];
                do
                {
                    size = dataSocket.Receive(dataArray, dataArray.Length, System.Net.Sockets.SocketFlags.None);
                    if (size < 1) break;
                    DoEvents();
                    sGet.Write(dataArray, 0, size);
                    appendBytes += size;
                    // Keeping both counters equal stops the timer from raising Progress again for
                    // this chunk, which was already reported here.
                    m_bytesReported = m_bytesTransferred = appendBytes;
                    if (m_progress != null) m_progress(this, new ProgressEventArgs(m_transferFilename, appendBytes));
                } while (size > 0 && !m_abort);

                dataSocket.Close();
                dataSocket = null;

                // Reads the transfer-complete reply only after the data socket has closed.
                int replyCode = ReadReply();
                sGet.Close();
                if (m_transferComplete != null) m_transferComplete(this, new ProgressEventArgs(m_transferFilename, appendBytes));
                m_busy = false;
                // On the exception paths m_busy stays true, and later operations are then refused.
                return replyCode / 100 <= 3;
            }
            catch (System.IO.IOException ex1)
            {
                m_lastErrorText = ex1.Message;
                m_lastError = -4;
                return false;
            }
            catch (System.Net.Sockets.SocketException ex)
            {
                m_lastErrorText = ex.Message;
                m_lastError = -3;
                return false;
            }
            catch (Exception exx)
            {
                m_lastErrorText = exx.Message;
                m_lastError = -2;
                return false;
            }
        }
		/// <summary>
		/// Uploads a file to the server. This only uploads one file, but still can contain wildcards * and ?.
		/// </summary>
		/// <param name="LocalFilename">The name of the file to upload. Can contain wildcards ex. '*.txt'</param>
		/// <param name="RemoteFilename">New name of the file on the remote server, if LocalFilename contains wildcards, this parameter would be ignored.</param>
		/// <returns></returns>
		public bool Put(string LocalFilename,string RemoteFilename)
		{
			if(m_busy || !IsConnected)return false;
			m_abort=false;
			if(LocalFilename.IndexOfAny( new char[] {'*','?'} )>-1)
			{
				// With a wildcard, each matching local file in the folder is uploaded under its
				// own file name, and RemoteFilename is ignored.
				string p = System.IO.Path.GetDirectoryName(LocalFilename) + "/";
				string []files = System.IO.Directory.GetFiles(p, System.IO.Path.GetFileName(LocalFilename));
				if(files.Length==0) return false;
				for(int i=0;i<files.Length;i++)
				{
					if(!Put(files[i],System.IO.Path.GetFileName(files[i]))) return false;
				}
				return true;
			}

			m_busy=true;
			m_lastError =0;
			if(dataSocket!=null)dataSocket.Close();
			dataSocket = null;
			SendCommand("TYPE I");
			SendCommand("PASV");
			dataSocket = new System.Net.Sockets.Socket (System.Net.Sockets.AddressFamily.InterNetwork, 
				System.Net.Sockets.SocketType.Stream, System.Net.Sockets.ProtocolType.Tcp );
			dataSocket.Connect(m_dataAddress,m_dataPort);
			dataSocket.SendTimeout=m_timeout;
			dataSocket.ReceiveTimeout=m_timeout;
			// Lingering up to 10 seconds on close gives the last buffered bytes time to reach the
			// server before the socket goes away.
			dataSocket.LingerState = new System.Net.Sockets.LingerOption(true,10);

			// 150 or 125 (opening data connection) pass. 4xx and 5xx abort before the local file
			// is opened.
			if(SendCommand("STOR " + RemoteFilename)/100 >3)
			{
				if(dataSocket!=null) dataSocket.Close();
				dataSocket=null;
				m_busy=false;
				return false;
			}
			int size=0;
			long iTotalSent=0;
			byte[] dataArray = new byte[65536];
			m_transferFilename = LocalFilename;
			System.IO.FileStream fStrm = new System.IO.FileStream(LocalFilename,System.IO.FileMode.Open);
			if(m_transferBegin!=null) m_transferBegin(this,new ProgressEventArgs(m_transferFilename,0));
			do
			{
				// Reads at most 4096 bytes per chunk, even though the buffer is 64 KB.
				size = fStrm.Read (dataArray, 0, 4096);
				if(size<1) break;
				DoEvents();				
				dataSocket.Send (dataArray,size,System.Net.Sockets.SocketFlags.None);
				iTotalSent+=size;
				m_bytesReported = m_bytesTransferred = iTotalSent;
				if(m_progress != null) m_progress(this, new ProgressEventArgs(m_transferFilename,iTotalSent));
			}while( size>0 && !m_abort);
			fStrm.Close();
			dataSocket.Close();
			dataSocket = null;
			// TransferComplete fires before the server's final reply is read, so it does not mean
			// the server accepted the file.
			if(m_transferComplete!=null) m_transferComplete(this,new ProgressEventArgs(m_transferFilename,iTotalSent));
			m_busy = false;
			return ReadReply()/100 == 2;
		}
		private void DoEvents()
		{
			System.Windows.Forms.Application.DoEvents();
		}
        /// <summary>
        /// Aborts an FTP operation.
        /// </summary>
        public void Abort()
        {
            // This command is sent on the control connection while another thread may be reading
            // replies there. Setting m_abort then stops the transfer loops at their next check.
            SendCommand("ABORT");
            m_abort = true;
        }
#endregion
#region Properties
		/// <summary>
		/// Sets the socket transmit/receive timeouts in milliseconds.
		/// </summary>
		public int Timeout
		{
			get
			{
				return m_timeout;
			}
			set
			{
				m_timeout=value;
			}
		}
		/// <summary>
		/// Returns the last error that occurred. A zero value indicates the absence of error. -2 indicates some other error in NorsaTec. -3 indicates some socket error, this is usually
		/// because of a timeout.- 4 indicates I/O error.
		/// </summary>
		public int LastError
		{
			get
			{
				return m_lastError;
			}
		}

		/// <summary>
		/// Returns the last error description. If the LastError code is -2 then LastErrorText contains the actual description for the error code.
		/// </summary>
		public string LastErrorText
		{
			get
			{
				return m_lastErrorText;
			}
		}
        /// <summary>
        /// Returns the last asynchronous operation's result code. i.e call to BeginGet(), BeginPut() or BeginList 
        /// </summary>
        public bool AsyncResult
        {
            get
            {
                return m_asyncResult;
            }
        }
        #endregion
#region Async methods
		/// <summary>
		/// Wrapper for Timer events, used to auto trigger 
		/// Progress events and call threading events and wait for
		/// threaded functions to complete.
		/// </summary>
		/// <param name="state"></param>
		private void CheckThreads(object state,System.Timers.ElapsedEventArgs e)
		{
			// Raises Progress from the timer thread when a transfer updates one counter without
			// the other.
			if(m_bytesTransferred!=m_bytesReported)
			{
				if(m_progress!=null) m_progress(this,new ProgressEventArgs(m_transferFilename,m_bytesTransferred));	
				m_bytesReported = m_bytesTransferred;
			}
			if(m_thread==null) return;
			// The End* event fires on the first tick after the worker thread stops. m_threadAction
			// chooses which event: 1 Get, 2 Put, 3 List.
			if(m_thread.ThreadState == System.Threading.ThreadState.Stopped)
			{
				m_thread=null;
				switch(m_threadAction)
				{
					case 1:
						if(m_endGet!=null) m_endGet(this,new EventArgs());
						break;
					case 2:
						if(m_endPut!=null) m_endPut(this, new EventArgs());
						break;
					case 3:
						if(m_endList!=null) m_endList(this, new EventArgs());
						break;
					default:
						break;
				}
			}
		}
		
		/// <summary>
		/// Begins an asynchronous get.
		/// In the Windows Event Handler Model, caller will be informed about the
		/// end of the operation with an EndGet event.
		/// </summary>
		/// <param name="RemoteFilename"></param>
		/// <param name="LocalFilename"></param>
		/// <param name="OffsetBytes"></param>
		/// <returns>False if a previous operation is still in progress</returns>
		public bool BeginGet(string RemoteFilename,string LocalFilename,long OffsetBytes)
		{
			// m_busy is set only later, inside the worker, so two Begin calls made close together
			// can both pass this check.
			if(m_busy)return false;
			thArgs.SourceFilename=RemoteFilename;
			thArgs.TargetFilename=LocalFilename;
			thArgs.OffsetBytes=OffsetBytes;
			m_threadAction=1;
			m_thread = new System.Threading.Thread(new System.Threading.ThreadStart(GetThread));
			m_thread.Start();
			return true;
		}

		/// <summary>
		/// Begins an asynchronous put.
		/// In the Windows Event Handler Model, caller will be informed about the
		/// end of the operation with an EndPut event.
		/// </summary>
		/// <param name="RemoteFilename"></param>
		/// <param name="LocalFilename"></param>
		/// <returns>False if a previous operation is still in progress</returns>
		public bool BeginPut(string RemoteFilename,string LocalFilename)
		{
			// The first argument is passed to Put as its local file and the second as its remote
			// name. The parameter names here are the other way round.
			if(m_busy)return false;
			thArgs.SourceFilename=RemoteFilename;
			thArgs.TargetFilename=LocalFilename;
			m_threadAction=2;
			m_thread = new System.Threading.Thread(new System.Threading.ThreadStart(PutThread));
			m_thread.Start();
			return true;
		}

		/// <summary>
		/// Begins an asynchronous directory listing using List().
		/// In the Windows Event Handler Model, caller will be informed about the
		/// end of the operation with an EndList event.
		/// </summary>
		/// <returns>False if a previous operation is still in progress</returns>
		public bool BeginList()
		{
			if(m_busy)return false;
			m_threadAction=3;
			m_thread = new System.Threading.Thread(new System.Threading.ThreadStart(ListThread));
			m_thread.Start();
			return true;
		}

		private void GetThread()
		{
			try
			{
				m_asyncResult = Get(thArgs.SourceFilename,thArgs.TargetFilename,thArgs.OffsetBytes);
			}
			catch(System.IO.IOException e)
			{ 
				// An IOException is recorded as -3 here, while Get itself uses -4 for the same
				// kind of error.
				m_lastErrorText=e.Message;	
				m_lastError=-3;
			}
			catch(Exception e)
			{
				m_lastErrorText=e.Message;	
				m_lastError=-2;
			}
		}
		
		private void PutThread()
		{
			try
			{
				m_asyncResult = Put(thArgs.SourceFilename,thArgs.TargetFilename);
			}
			catch(System.IO.IOException e)
			{ 
				m_lastErrorText=e.Message;	
				m_lastError=-3;
			}
			catch(Exception e)
			{
				m_lastErrorText=e.Message;	
				m_lastError=-2;
			}
		}
		private void ListThread()
		{
			try
			{
				m_asyncResult = List() != null;
			}
			catch(System.IO.IOException e)
			{ 
				m_lastErrorText=e.Message;	
				m_lastError=-3;
			}
			catch(Exception e)
			{
				m_lastErrorText=e.Message;	
				m_lastError=-2;
			}
		}
		#endregion
#region Internal class
		/// <summary>
		/// Holds the arguments handed to a single background worker. There is one shared instance,
		/// so a new Begin call overwrites these values.
		/// </summary>
		private class ThreadArgs
		{
			public string SourceFilename,TargetFilename;
			public long OffsetBytes;
			public ThreadArgs()
			{
			}
		}
#endregion /* Internal class */
	/// <summary>
	/// Class used in the Progress and TransferComplete events     
	/// </summary>
	public class ProgressEventArgs : EventArgs
	{
		private long m_bytesTransferred;
		private string m_filename;
		/// <summary>
		/// Constructor for ProgressEventArgs
		/// </summary>
		/// <param name="Filename"></param>
		/// <param name="BytesTransferred"></param>
		public ProgressEventArgs(string Filename, long BytesTransferred)
		{
			m_bytesTransferred = BytesTransferred;
			m_filename = Filename;
		}
		/// <summary>
		/// Returns the total bytes transferred so far for the current get/put operation
		/// </summary>
		public long BytesTransferred
		{
			get
			{
				return m_bytesTransferred;
			}
		}
		/// <summary>
		/// The name of the file currently being transferred
		/// </summary>
		public string Filename
		{
			get
			{
				return m_filename;
			}
		}
	}

	/// <summary>
	/// Used in the Progress and TransferComplete events
	/// </summary>
	public delegate void ProgressEventHandler(object sender, ProgressEventArgs e);	
	}
	/// <summary>
	/// Used by LicenseProvider attribute for NorsaTec
	/// </summary>
	internal class EvvotraLicFileLicenseProvider : System.ComponentModel.LicFileLicenseProvider {
		/// <summary>
		/// Used to verify a license
		/// </summary>
		/// <param name="key"></param>
		/// <param name="type"></param>
		/// <returns></returns>
		protected override bool IsKeyValid(string key, System.Type type) 
		{
			// The LIC file's content has to equal this exact string for design-time validation to
			// pass.
			if (key == "NorsaTec.NET by EvvotraSoftware") return true;
			else return false;
		}
	}
}
