using System;
using System.IO;
using System.Text; //ASCII
using System.Net;
using System.Net.Sockets;
using System.Xml;
using System.Threading;
using System.Diagnostics;
using System.Reflection;

namespace Evvotra
{
	/// <summary>
	/// FtpServerControl.cs - Primary FTP Command processesing
	/// 
	/// This class should take in the port num and the authentication layer
	/// from the supervising frame (dll)
	/// </summary>

	internal enum FtpType
	{
		Ascii, Binary, Image
	};

	internal class FtpServerControl
	{
		private TcpClient m_client;
		private string m_clientIP;
		private int m_clientPort;
		FtpType m_type;
		TcpListener m_passiveSocket;
		bool m_passive = false;
		private static int m_passivePort = 3500;
		private static int BUFFER_SIZE = 1024;
		Evvotra.Authentication m_clientAuthenticationToken;
		EventLog m_evtLog;
		private string m_currentDirectory = "";
		private string m_routerConfigFile = "";
		private DefaultLogOutput m_logOutput;
		private string m_configFile = "";
		private string m_renameFrom;

		public FtpServerControl(TcpClient client, DefaultLogOutput loggingAssembly, string config, string rtconfig)
		{
			m_client = client;
			m_logOutput = loggingAssembly;
			m_evtLog = new EventLog("Application",".","NorsaTec Server");
			m_routerConfigFile = rtconfig;
			m_configFile = config;
		}

		/// <summary>
		/// UserLoginandAuthentication 
		/// </summary>
		/// <returns>bool (true or false) whether the login was successful</returns>
		public bool UserLoginAndAuthentication() 
		{
			// obtain input + authenticate the client.
			string clientUser; // Return username from server and check for password afterwards
			string clientPassword;

			// Username	
			string login = ReadControl();
			if(login.ToUpper().IndexOf("USER") < 0)
			{
				WriteControl("530","No Username, Login incorrect");
				return false;
			}

			// get username :
			clientUser = login.Substring(login.IndexOf(" ") + 1,login.Length - login.IndexOf(" ") - 1);
			WriteControl("331","User " + clientUser + " okay, need password.");

			// Now for password
			login = ReadControl();
			if(login.ToUpper().IndexOf("PASS") < 0)
			{
				WriteControl("530","No Password, Login incorrect");
				return false;
			}

			// Authenticate with supplied username and password
			clientPassword = login.Substring(login.IndexOf(" ") + 1,login.Length - login.IndexOf(" ") - 1);

			// Check login 
			m_clientAuthenticationToken = Authentication.Authenticate(clientUser,clientPassword,m_configFile);

			if(m_clientAuthenticationToken == null)
			{
				// Login and Password Incorrect
				WriteControl("530","Login incorrect");
				return false;
			}

			// here we would like to assign a home directory to the user
			if(!ChangeDirectory(m_clientAuthenticationToken.HomeDirectory))
			{
				WriteControl("530","Unable to change to specified home directory");
				return false;
			}
			WriteControl("230","Logged in.");
			return true;
		}

		public void StartProcessing()
		{
			// First lets start by writing our GREETING
			string greeting = "";
			string input = "";

			// Greet the user: read a localhost here.
			greeting = Dns.GetHostByName(Dns.GetHostName()).AddressList[0].ToString()+" NorsaTec Server ready.";
			WriteControl("220",greeting);

			// Obtain login and Authentication
			int maxlogins = 3;
			for(;maxlogins > 0 && !UserLoginAndAuthentication();maxlogins--)
			{
			}

			if(maxlogins <= 0)
			{
				QuitAndKillThread(false);
				return;
			}

			input = ReadControl();
			while(input.ToUpper().IndexOf("QUIT") < 0 && input.Length != 0)
			{
				string strCommand;
				string strData;
				if(input.IndexOf(" ")>0)
				{
					strCommand = input.Substring(0,input.IndexOf(" ")).ToUpper();
					strData = input.Substring(input.IndexOf(" ")+1,input.Length - input.IndexOf(" ")-1);
				}
				else
				{
					strCommand = input.ToUpper();
					strData = null;
				}

				switch (strCommand.ToUpper())
				{
					case "SYST":
						WriteControl("215", "Windows_NT");
						break;
					case "PWD":
						WriteControl("257", "\""+m_currentDirectory+"\" is cwd.");
						break;
					case "NOOP":
						WriteControl("200","NOOP okay.");
						break;
					case "PORT":
						string[] portFields = input.Split(',');
						if (portFields.Length < 6)
						{
							WriteControl("550","Invalid arguments.");
							break;
						}
						string data = input.Substring(input.IndexOf(" ") + 1,input.Length - input.IndexOf(" ") - 1);
						data = data.Replace(',','.');
						if(PortParseIP(data) != ((IPEndPoint)m_client.Client.RemoteEndPoint).Address.ToString())
						{
							// data connections go to the client's own address alone
							WriteControl("500","Illegal PORT command.");
							break;
						}
						m_clientIP = PortParseIP(data);
						m_clientPort = PortParsePort(data);
						WriteControl("200","Port command okay. "+m_clientIP.ToString() + ":" + m_passivePort.ToString());
						break;
					case "TYPE":
						if(input.IndexOf("A")>0)
						{
							m_type = FtpType.Ascii;
						}
						else if(input.IndexOf("B")>0)
						{
							m_type = FtpType.Binary;
						}
						else if(input.IndexOf("I")>0)
						{
							m_type = FtpType.Image;
						}
						else
						{
							m_type = FtpType.Binary;
						}
						WriteControl("200","Type set to " + GetDataType());
						break;
					case "LIST":
						ListDirectory(m_clientIP, m_clientPort, m_currentDirectory.Replace('/', Path.DirectorySeparatorChar));
						WriteControl("226","Listing completed.");
						break;
					case "NLST":
						ListDirectory(m_clientIP, m_clientPort, m_currentDirectory.Replace('/', Path.DirectorySeparatorChar));
						WriteControl("226","Name list completed.");
						break;
					case "PASV":
						bool goodPort = false;
						int attempts = 0;
						if (m_passiveSocket != null) m_passiveSocket.Stop(); // the listener of an earlier PASV gives its port back
						while(!goodPort && attempts++ < 65535 - 3500)
						{
							try
							{
								if (m_passivePort >= 65535) m_passivePort = 3500; // after the last port, start again at the first
								Interlocked.Increment(ref m_passivePort);
								this.m_passiveSocket = new TcpListener(Dns.GetHostByName(Dns.GetHostName()).AddressList[0],m_passivePort);
								m_passive = true;
								this.m_passiveSocket.Start();
								goodPort = true;
							}
							catch (Exception e)
							{
								m_logOutput.WriteDebugOutput("Could not attach passive socket to port \""+m_passivePort+"\n"+e);
								m_logOutput.WriteErrorOutput(m_clientAuthenticationToken.Username,"Could not attach passive socket to port \""+m_passivePort);
								goodPort = false;
								Interlocked.Increment(ref m_passivePort);
							}
						}
						if (!goodPort)
						{
							// no port of the range could be bound
							WriteControl("425","Can't open passive connection.");
							break;
						}
						WriteControl("227", "Entering Passive Mode (" + GetPasvConnectionString(Dns.GetHostByName(Dns.GetHostName()).AddressList[0].ToString(),m_passivePort) + ")");
						break;
					case "CWD":
						if(strData != null && ChangeDirectoryCwd(strData))
						{							
							WriteControl("250","\""+ m_currentDirectory + "\" is new cwd.");
						}
						else
						{
							WriteControl("550","No such directory");
						}
						break;
					case "CDUP":
						if(ChangeDirectory(m_currentDirectory.Substring(0,Math.Max(0,m_currentDirectory.LastIndexOf("/")))))
						{
							WriteControl("250","\""+ m_currentDirectory + "\" is new cwd.");
						}
						else
						{
							WriteControl("550","No such directory");
						}
						break;
					case "RETR":
						if(RetrieveFile(strData, m_type))
						{
							WriteControl("226","Transfer completed.");
						}
						else
						{
							WriteControl("550","No such file or directory");
						}
						break;
					case "STOR":
						if(strData != null && UploadFile(strData, m_type))
						{
							WriteControl("226","Transfer completed.");
						}
						else
						{
							WriteControl("550","No such directory");
						}
						break;
					case "DELE":
						if(strData != null && DeleteFile(strData))
						{
							WriteControl("250","Deleted.");
						}
						else
						{
							WriteControl("550","No such file or directory");
						}
						break;
					case "RMD":
						if(strData != null && DeleteDirectory(strData))
						{
							WriteControl("250","Deleted.");
						}
						else
						{
							WriteControl("550","No such file or directory");
						}
						break;
					case "MKD":
						
						if(strData != null && CreateDirectory(strData))
						{
							WriteControl("257","\"" + strData + "\" directory created.");
						}
						else
						{
							WriteControl("521", "A file by that pathname already exists");
						}
						break;
					case "RNFR":
						m_renameFrom = strData == null ? null : GetPathInHome(strData);
						if(m_renameFrom != null && (File.Exists(m_renameFrom) || Directory.Exists(m_renameFrom)))
						{
							WriteControl("350","Ready for destination name.");
						}
						else
						{
							m_renameFrom = null;
							WriteControl("550","No such file or directory");
						}
						break;
					case "RNTO":
						if(strData != null && m_renameFrom != null && RenameFile(m_renameFrom, GetPathInHome(strData)))
						{
							WriteControl("250","Renamed.");
						}
						else
						{
							WriteControl("550","Unable to rename");
						}
						m_renameFrom = null;
						break;
					default:
						WriteControl("502",""+strCommand+" not implemented.");
						break;
				}
				// Process next command
				input = ReadControl();
				if(input == null)
					input = "";
			}
			// Goodbye
			QuitAndKillThread(true);
		} // end StartProcessing

		/// <summary>
		/// QuitAndKillThread
		/// 
		/// Attempts to Close the Client Connection (if this is still valid)
		//		and Stop the Listener Connection. There is no harm calling this method
		//		as long as the threads were not being used. 
		//		note: this kills the thread.
		/// </summary>
		/// <param name="writeGoodbye">bool whether or not to write Goodbye</param>
		private void QuitAndKillThread(bool writeGoodbye)
		{
			if(m_client != null)
			{
				if(writeGoodbye)
				{
					// We will try to Get the Client Socket
					FieldInfo cliSoc = m_client.GetType().GetField("m_ClientSocket",BindingFlags.NonPublic|BindingFlags.Instance); 
					Socket sock = (Socket)cliSoc.GetValue(m_client);
					if(sock.Connected)  // if our Connection is still Alive
					{
						WriteControl("221","It's Been a Blast!");
						m_client.Close();// close our connection.
					}
				} 
			}

			if(m_client != null && !writeGoodbye)
			{
				// We will try to Get the Client Socket
				FieldInfo cliSoc = m_client.GetType().GetField("m_ClientSocket",BindingFlags.NonPublic|BindingFlags.Instance); 
				Socket sock = (Socket)cliSoc.GetValue(m_client);
				if(sock.Connected)  // if our Connection is still Alive
				{
					m_client.Close();// close our connection.
				}
			} 
					
			try
			{
				//This may generen a NullReferenceException if there is no data connection
				if (m_passiveSocket != null) 
				{
					m_passiveSocket.Stop();
				}
				
				if(m_clientAuthenticationToken != null)
				{
					m_logOutput.WriteLogOutput(m_clientAuthenticationToken.Username,"Connection closed.");
				}
				
			}
			catch(System.Exception e)
			{
				m_logOutput.WriteDebugOutput(e.Message);
				m_logOutput.WriteErrorOutput(m_clientAuthenticationToken.Username,"An exception occurred killing thread. Client Details=  Username: "+m_clientAuthenticationToken.Username+" Current Directory: "+m_currentDirectory);
			}
				
		}


		/*
		 * FTP Command functions - support for File management, etc
		 * -DirectoryHandler
		 * -FileHandler
		 */
		

		// file and dir commands
		private bool CreateDirectory(string directory)
		{
			try
			{
				string dir = GetPathInHome(directory);
				if (dir == null) return false;
				Directory.CreateDirectory(dir);
				return true;
			}
			catch (Exception e)
			{
				m_logOutput.WriteDebugOutput(e.Message);
				m_logOutput.WriteErrorOutput(m_clientAuthenticationToken.Username,"CreateDirectory failed on directory \"" + directory);
				return false;
			}
		}

		private bool DeleteDirectory(string directory)
		{
			try
			{
				string dir = GetPathInHome(directory);
				if (dir == null) return false;
				Directory.Delete(dir, directory.IndexOf("/") >= 0);
				return true;
			}
			catch (Exception e)
			{
				m_logOutput.WriteDebugOutput(e.Message);
				return false;
			}	
		}

		private bool DeleteFile(string file)
		{
			try
			{
				string fileAndPath = GetPathInHome(file);
				if (fileAndPath == null) return false;
				File.Delete(fileAndPath);
				return true;
			}
			catch (Exception e)
			{
				m_logOutput.WriteDebugOutput(e.Message);
				return false;
			}
		}

		/// <summary>
		/// A file or folder named by the client, on the server: a name that starts with "/" lies in the user's home (in the
		/// server's root when the home is not restricted), any other in the current folder.
		/// </summary>
		private string GetServerName(string name)
		{
			if (!name.StartsWith("/")) return m_currentDirectory + "/" + name;
			return m_clientAuthenticationToken.RestrictHomeDirectory ? m_clientAuthenticationToken.HomeDirectory + name : name;
		}

		/// <summary>
		/// The local path of a file or folder named by the client, or null when it lies outside the home.
		/// </summary>
		private string GetPathInHome(string name)
		{
			string path = GetServerName(name).Replace('/',Path.DirectorySeparatorChar);
			return name.IndexOf("..") < 0 && IsWithinHome(path) ? path : null;
		}

		private bool RenameFile(string from, string to)
		{
			try
			{
				if (to == null) return false;
				if (Directory.Exists(from)) Directory.Move(from, to);
				else File.Move(from, to);
				return true;
			}
			catch (Exception e)
			{
				m_logOutput.WriteDebugOutput(e.Message);
				return false;
			}
		}

		private bool UploadFile(string file,FtpType fileType)
		{
			Socket socket;
			XmlDocument xdoc = new XmlDocument();
			XmlNode startNode;
			if (file == "") return false;

			xdoc.XmlResolver = null;
			xdoc.Load(m_routerConfigFile);
			startNode = xdoc.DocumentElement;

			file = GetPathInHome(file);
			if (file == null) return false;

			try
			{
				socket = GetClientConnection();

				if (fileType == FtpType.Binary || fileType == FtpType.Image)
				{
					BinaryWriter bw = new BinaryWriter((new StreamWriter(file,false)).BaseStream);
					byte[] bData = new byte[BUFFER_SIZE];
					int i;
					while ((i = socket.Receive(bData)) > 0)
					{
						bw.Write(bData,0, i);
					}
					bw.Close();
					socket.Shutdown(SocketShutdown.Both);
					socket.Close();
					return true;
				}
				else
				{
					StreamWriter sw = new StreamWriter(file, false);
					byte[] bData = new byte[BUFFER_SIZE];
					int i;
					while ((i = socket.Receive(bData)) > 0)
					{
						sw.Write(Encoding.ASCII.GetChars(bData, 0,i));
					}
					sw.Close();
					socket.Shutdown(SocketShutdown.Both);
					socket.Close();
					return true;
				}
			}
			catch (Exception e)
			{
				m_logOutput.WriteDebugOutput("UploadFile failed on file \""+file+"\n"+e.Message);
				m_logOutput.WriteErrorOutput(m_clientAuthenticationToken.Username,"UploadFile failed on file \"" + file + "\"");
				return false;
			}
		}

		private bool RetrieveFile(string file, FtpType fileType)
		{
			Socket socket = GetClientConnection();
			try
			{	
				string fileAndPath = GetPathInHome(file);
				if (fileAndPath != null && File.Exists(fileAndPath))
				{
					if (fileType == FtpType.Binary || fileType == FtpType.Image)
					{
						BinaryReader br = new BinaryReader((new StreamReader(fileAndPath)).BaseStream);
						byte[] bData = new byte[1024 * 32];
						int i;
						while ((i = br.Read(bData, 0, 1024 * 16)) > 0)
						{
							socket.Send(bData, i, SocketFlags.None);
						}
						br.Close();
					}
					else
					{
						StreamReader sr = new StreamReader(fileAndPath);
						char[] cData = new char[1024 * 32];
						int i;
						while ((i = sr.Read(cData, 0, 1024 * 16)) > 0)
						{
							socket.Send(Encoding.ASCII.GetBytes(cData), i, SocketFlags.None);
						}
						sr.Close();
					}

					socket.Shutdown(SocketShutdown.Both);
					socket.Close();
					return true;
				}
				else
				{
					socket.Close();
					return false;
				}
			}
			catch(Exception e)
			{
				m_logOutput.WriteDebugOutput(e.Message);
				return false;
			}
		}

		private bool AllowAccessToDirectory(string directory)
		{
			if(directory.LastIndexOf("..") >= 1)
			{
				return false; // requested directory is outside of Base_BBS, don't allow!
			}

			string requestedDir = directory;

			// Allow access to base dir and subdir

			if(m_clientAuthenticationToken.RestrictHomeDirectory)
			{ 
				if(requestedDir.Length < m_clientAuthenticationToken.HomeDirectory.Length) // if going to a folder of greater length, eg base_bbs = 3 , input.length > 3 must be true 
				{
					return false; // out of bounds
				}

				// strip off length from input
				// compare base_bbs+length with base_bbs
				string folder = requestedDir.Substring(0,m_clientAuthenticationToken.HomeDirectory.Length);

				if(folder != m_clientAuthenticationToken.HomeDirectory)
				{
					return false; // directory outside of c:\\Home
				}
			}

			return IsWithinHome(directory);
		}

		private bool IsWithinHome(string path)
		{
			if(!m_clientAuthenticationToken.RestrictHomeDirectory || m_clientAuthenticationToken.HomeDirectory.Length == 0)
				return true;
			try
			{
				string home = Path.GetFullPath(m_clientAuthenticationToken.HomeDirectory.Replace('/',Path.DirectorySeparatorChar)).TrimEnd(Path.DirectorySeparatorChar);
				string full = Path.GetFullPath(path.Replace('/',Path.DirectorySeparatorChar)).TrimEnd(Path.DirectorySeparatorChar);
				return string.Compare(full, home, true) == 0 || full.StartsWith(home + Path.DirectorySeparatorChar, StringComparison.OrdinalIgnoreCase);
			}
			catch(Exception e)
			{
				m_logOutput.WriteDebugOutput(e.Message);
				return false;
			}
		}

		private bool ChangeDirectory(string absoluteDirectory)
		{
			// This is really a bad idea; if they are asking for c: or /bninary, 
			//kick em off, they should not have asked for such a request from the getgo

			if (absoluteDirectory.Length == 0)absoluteDirectory = "/"; // start off at root for non-existance d$

			if(m_clientAuthenticationToken.RestrictHomeDirectory)
			{
				if(absoluteDirectory.Length < m_clientAuthenticationToken.HomeDirectory.Length) // if going to a folder of greater length, eg base_bbs = 3 , input.length > 3 must be true 
				{
					return false; // out of bounds
				}
				// strip off length from input
				// compare base_bbs+length with base_bbs
				string folder = absoluteDirectory.Substring(0,m_clientAuthenticationToken.HomeDirectory.Length);

				if(folder != m_clientAuthenticationToken.HomeDirectory)
				{
					// not a desired directory?
					return false; // directory outside of c:\\Home
				}

				if(!IsWithinHome(absoluteDirectory))
				{
					return false;
				}
			}

			try
			{
				DirectoryInfo di = new DirectoryInfo(absoluteDirectory.Replace('/',Path.DirectorySeparatorChar));
				if (di.Exists)
				{
					m_currentDirectory = absoluteDirectory;
					return true;
				}
				return false;
			}
			catch(Exception e)
			{
				m_logOutput.WriteDebugOutput(e.Message);
				return false;
			}
		}

		private bool ChangeDirectoryCwd(string directory)
		{
			if(directory.LastIndexOf("..") >= 1)
			{
				return false; // requested directory is outside of Base_BBS, don't allow!
			}

			string requestedDir;

			// Allow access to base dir and subdir
			// is it a traverse
			if (directory.Length == 1 && directory[0] == '/')
			{
				if(m_clientAuthenticationToken.RestrictHomeDirectory)
					requestedDir = m_clientAuthenticationToken.HomeDirectory;
				else
					requestedDir = "/"; // root
			}
			else if (directory.IndexOf("/") >= 0)
			{
				// a folder with a path, such as sub/folder/ or /sub: strip off last '/', then place it in the home
				// or the current folder
				if (directory[directory.Length - 1] == '/' && directory.Length > 1)
				{
					directory = directory.Substring(0,directory.Length - 1);
				}

				requestedDir = GetServerName(directory);
			}
			else if (directory.Length >= 2 && directory[0] == '.' && directory[1] == '.' && m_currentDirectory.Length > 1)
			{
				// traverse current output
				requestedDir = m_currentDirectory.Substring(0,Math.Max(0,m_currentDirectory.LastIndexOf("/")));
			}
			else
			{
				// they just gave us a folder / subfolder
				requestedDir = m_currentDirectory;
				requestedDir += "/";
				requestedDir += directory;
			}

			if (requestedDir.Length == 0) requestedDir = "/";

			if (requestedDir.IndexOf(".") >= 0)
			{
				// directory names containing a dot are refused
				return false;
			}

			if(m_clientAuthenticationToken.RestrictHomeDirectory)
			{ 
				if(requestedDir.Length < m_clientAuthenticationToken.HomeDirectory.Length) // if going to a folder of greater length, eg base_bbs = 3 , input.length > 3 must be true 
				{
					return false; // Check our Base Size
				}

				// strip off length from input
				// compare base_bbs+length with base_bbs
				string folder = requestedDir.Substring(0,m_clientAuthenticationToken.HomeDirectory.Length);

				// if the folder found isnt what we requested
				if(folder != m_clientAuthenticationToken.HomeDirectory)
				{
					return false; // directory outside of c:\\Home
				}
			}

			try
			{
				if (requestedDir.IndexOf("//")>=0)
					requestedDir = requestedDir.Replace("//","/");
				if (!IsWithinHome(requestedDir))
					return false;
				DirectoryInfo di = new DirectoryInfo(requestedDir.Replace('/',Path.DirectorySeparatorChar));
				if (di.Exists)
				{
					m_currentDirectory = requestedDir;
					return true;
				}
				return false;
			}
			catch(Exception e)
			{
				m_logOutput.WriteDebugOutput(e.Message);
				return false;
			}
		}

		private void ListDirectory(string hostname, int port,string directory)
		{
			string modifyDate;
			string size;
			string fileName;

			DirectoryInfo di = new DirectoryInfo(directory);
			Socket socket = GetClientConnection();
			DirectoryInfo[] diArray = di.GetDirectories();

			foreach (DirectoryInfo diTemp in diArray)
			{
				DateTime date = diTemp.CreationTime;
				DateTime date2 = System.Convert.ToDateTime(date.ToString());
				modifyDate = date2.ToString("MMM dd hh:mm");
				fileName = diTemp.Name;
				socket.Send(System.Text.Encoding.Default.GetBytes("drwxrwxrwx 2 nobody nobody 0 " + modifyDate + " " + fileName + "\r\n"));
			}

			FileInfo[] fiArray = di.GetFiles();

			foreach (FileInfo fiTemp in fiArray)
			{		
				DateTime date = fiTemp.CreationTime;
				DateTime date2 = System.Convert.ToDateTime(date.ToString());
				modifyDate = date2.ToString("MMM dd hh:mm");
				size = fiTemp.Length.ToString();
				fileName = fiTemp.Name;
				socket.Send(System.Text.Encoding.Default.GetBytes("-rwxrwxrwx 1 nobody nobody " + size + " " + modifyDate + " " + fileName + "\r\n"));
			}

			socket.Shutdown(SocketShutdown.Both);
		}

		private Socket GetClientConnection()
		{
			if(m_passive)
			{
				Socket sock = m_passiveSocket.AcceptSocket();
				WriteControl("150","Data connection accepted.");
				return sock;
			}
			else
			{
				WriteControl("150","Opening data connection.");
				Socket sock = new Socket(AddressFamily.InterNetwork,SocketType.Stream,ProtocolType.Tcp);
				sock.Connect(new IPEndPoint(IPAddress.Parse(m_clientIP),m_clientPort));
				return sock;
			}
		}

		/// <summary>
		/// GetPasvConnectionString
		/// </summary>
		/// <param name="ip">string of the local stream</param>
		/// <param name="port">int passive connection</param>
		/// <returns></returns>
		private string GetPasvConnectionString(string ip, int port)
		{
			string hostAndPort = "";
			hostAndPort = ip.Replace('.',',');
			hostAndPort += ",";
			string locPort = Convert.ToString(port,2);
			int length = locPort.Length;
			for(int i=0;i<(16-length);i++)
				locPort = "0" + locPort;
			string firstOctet = locPort.Substring(locPort.Length - 8);
			string secondOctet = locPort.Substring(0,locPort.Length - 8);
			hostAndPort = hostAndPort + Convert.ToInt32(secondOctet,2).ToString() + ",";
			hostAndPort += Convert.ToInt32(firstOctet,2).ToString();
			return hostAndPort;
		}

		private string GetDataType()
		{
			if(m_type == FtpType.Ascii)
				return "ASCII";
			else if(m_type == FtpType.Binary)
				return "BINARY";
			else if(m_type == FtpType.Image)
				return "IMAGE";
			else
				return "BINARY";
		}

		private string PortParseIP(string s)
		{
			// return just the ip port
			string ipaddr="";
			int count = 0;
			for (int i=0;i<s.Length;i++)
			{
				if (s[i] == '.') count++;
				if (count == 4) return ipaddr;
				ipaddr += s[i];
			}
			return ipaddr;
		}

		private int PortParsePort(string s)
		{
			string portText = "";
			int count = 0;
			for (int i=0;i<s.Length;i++)
			{
				if (s[i] == '.') count++;
				if (count >= 4)
				{
					portText += s[i];
				}
			}
			portText = portText.Substring(1,portText.Length-1);

			string port1 = Convert.ToString(int.Parse(portText.Substring(0,portText.IndexOf("."))),2);
			int length = port1.Length;
			for (int i=0;i<(8-length);i++)
				port1 = "0"+port1;

			string port2 = Convert.ToString(int.Parse(portText.Substring(portText.IndexOf(".")+1,portText.Length-portText.IndexOf(".") - 1)),2);
			length = port2.Length;
			for (int i=0;i<(8-length);i++)
				port2 = "0"+port2;
				
			string finalPort = port1 + port2;
			return Convert.ToInt32(finalPort,2);
		}

		/*
		 * 'Generic' Control Socket Interface
		 * -ReadControl
		 * -WriteControl
		 */
		private string ReadControl()
		{
			string strBuf = "";
			byte[] buf = new Byte[64];
			int count;
			try
			{
				// check we can read from the socket.
				if (m_client.GetStream().CanRead)
				{
					if ((count = m_client.GetStream().Read(buf, 0, buf.Length)) >= 0)
					{
						// Only the bytes read are taken; an empty read keeps the zeroed buffer, which the test below takes for nothing read.
						strBuf = System.Text.Encoding.ASCII.GetString(buf, 0, count == 0 ? buf.Length : count);
						while (strBuf.IndexOf('\n') < 0 && strBuf[0] != ((char)(0)))
						{
							buf = new Byte[64]; // New buffer again so we dont repeat our data
							if ((count = m_client.GetStream().Read(buf, 0, buf.Length)) == 0)
								return ""; // the client has gone in the middle of a line
							strBuf += System.Text.Encoding.ASCII.GetString(buf, 0, count);
						}

						if (strBuf.Length == 64 && strBuf[0] == ((char)(0)))//Worked Before was ""
							return "";

						strBuf = strBuf.Substring(0,strBuf.IndexOf("\n")).Trim();
						if(m_logOutput != null && m_clientAuthenticationToken != null)
						{
							m_logOutput.WriteLogOutput(m_clientAuthenticationToken.Username,strBuf);
						}
					
						// Return the data read from the socket.
						return strBuf;
					}
				} // socket isnt readable, problem
				return "";
			}
			catch(System.ObjectDisposedException e)
			{
				m_logOutput.WriteDebugOutput(e.Message);
				// We'll get this exception if we attempt to write to a socket that has been closed.
				QuitAndKillThread(false);
				return "";
			}

			catch(System.IO.IOException e)
			{
				// We'll get this exception if the socket has been disconnected.
				m_logOutput.WriteDebugOutput(e.Message);
				QuitAndKillThread(false);
				return "";
			}
			catch(System.Exception e)
			{
				// Exceptions from socket might kill program out...
				m_logOutput.WriteDebugOutput(e.Message);
				return "";
			}
		}

		private void WriteControl(string msgCode, string output)
		{
			try
			{
				if(m_logOutput != null && m_clientAuthenticationToken != null)
				{
					m_logOutput.WriteLogOutput(m_clientAuthenticationToken.Username,msgCode,output);
				}

				string data = msgCode + " "+output+"\r\n";
				if (m_client.GetStream().CanWrite)
				{
					m_client.GetStream().Write(System.Text.Encoding.ASCII.GetBytes(data),0,data.Length);
				}
				else
				{
					m_logOutput.WriteErrorOutput(m_clientAuthenticationToken.Username,msgCode,"WriteControl unable to write the following message to the socket:\n"+data);
				}
			}
			catch(System.ObjectDisposedException e)
			{
				m_logOutput.WriteDebugOutput(e.Message);
				// We'll get this exception if we attempt to write to a socket that has been closed.
				m_evtLog.WriteEntry("ObjectDisposedException\n"+e);
				QuitAndKillThread(false);
			}

			catch(System.IO.IOException e)
			{
				// We'll get this exception if the socket has been disconnected.
				m_logOutput.WriteDebugOutput(e.Message);
				m_evtLog.WriteEntry("IOException\n"+e);
				QuitAndKillThread(false);
			}

			catch(System.Net.Sockets.SocketException e)
			{
				// We'll get this exception if the socket has failed in some fatal way
				m_logOutput.WriteDebugOutput(e.Message);
				m_evtLog.WriteEntry("SocketException\n"+e);
				QuitAndKillThread(false);
			}
			catch(System.Exception e)
			{
				m_logOutput.WriteDebugOutput(e.Message);
				m_evtLog.WriteEntry("Exception\n"+e);
			}
		}
	}
}
