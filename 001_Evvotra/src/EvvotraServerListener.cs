using System;
using System.Net.Sockets;//TcpListener
using System.Net;
using System.Threading;//Threads
using System.Collections;//For Clients Thread storage
using System.Xml;
using System.Reflection;
using System.Diagnostics;
namespace Evvotra
{
	/// <summary>
	/// EvvotraServerListener - Listen on supplied port for new incoming connections
	/// New connections then are pushed to FtpServerControl.cs for authentication and
	/// command interaction through RFC959 for FTP
	/// </summary>
	internal class EvvotraServerListener
	{
		// Our TcpListener isnt defined lexically for cleanup.
		protected TcpListener serverListener;
		protected int m_port; // We want to get our listen port back. 
		private ArrayList m_clients; // Thread/Client Reference
		private DefaultLogOutput m_logOutput;
		private string m_configFile = "";
		private EventLog m_evtLog;
		private static int listenCounter = 0;

		public EvvotraServerListener(int port,string configFile)
		{
			m_port = port;
			m_configFile = configFile;
			m_evtLog = new System.Diagnostics.EventLog("Application",".","NorsaTec Server");
			InitializeListener(); // initialize the EvvotraServerListener on the specified Port.
		}

		private void InitializeListener()
		{
			// first initialize our ArrayList
			m_clients = new System.Collections.ArrayList(); // Lets use this for multi connections.

			XmlNode xmlNode;
			XmlDocument routerConfig = new XmlDocument();
			string activityLog = "";
			string errorLog = "";
			string debugLog = "";

			// get log file locations from config file.
			routerConfig.XmlResolver = null;
			routerConfig.Load(m_configFile); 
			XmlNode xmlRoot = routerConfig.DocumentElement;

			// load dll's for logging
			m_evtLog.WriteEntry("Loading Default Logging Assembly.");
			m_logOutput = new DefaultLogOutput();

			// load activity log
			xmlNode = xmlRoot.SelectSingleNode("logFiles/activityLog"); 
			activityLog = xmlNode.InnerText;
			
			// load error log
			xmlNode = xmlRoot.SelectSingleNode("logFiles/errorLog"); 
			errorLog = xmlNode.InnerText;
			
			// load debug log
			xmlNode = xmlRoot.SelectSingleNode("logFiles/debugLog"); 
			debugLog = xmlNode.InnerText;

			m_logOutput.ActivityLogFile = activityLog;
			m_logOutput.ErrorLogFile = errorLog;
			m_logOutput.DebugLogFile = debugLog;
			
			// Spit out log files for audit.
			m_evtLog.WriteEntry("Log Files:\n"+activityLog+"\n"+errorLog+"\n"+debugLog);
		}

		public void StartListen()
		{    

			// Check for valid port
			XmlDocument routerConfig = new XmlDocument();
			string configPortString; 
			
			try
			{
				routerConfig.XmlResolver = null;
				routerConfig.Load(m_configFile);
				XmlNode xmlRoot = routerConfig.DocumentElement;
				XmlNode xmlNode = xmlRoot.SelectSingleNode("routerConfig");
				configPortString = xmlNode.InnerText;
				m_evtLog.WriteEntry(configPortString);

				// create new (local) tcplistener
				serverListener = new TcpListener(Dns.GetHostByName(Dns.GetHostName()).AddressList[0],m_port);
				serverListener.Start(); // start listening
				m_logOutput.WriteLogOutput("NorsaTec Server starting on port "+m_port.ToString());

				while(true)
				{
					TcpClient client = serverListener.AcceptTcpClient();
					FtpServerControl newClient = new FtpServerControl(client,m_logOutput,m_configFile,configPortString);
					Thread thread = new Thread(new ThreadStart(newClient.StartProcessing));
					thread.Start();
					for(int i = m_clients.Count - 1; i >= 0; i--)
					{
						if(!((Thread)m_clients[i]).IsAlive) m_clients.RemoveAt(i);
					}
					m_clients.Add(thread); // to our arraylist for referencing if we have a multi connection.
				}
			}
			catch(System.Net.Sockets.SocketException e)
			{
				// Possible socket already in use.
				m_logOutput.WriteDebugOutput(e.Message);
				m_logOutput.WriteErrorOutput("Unable to attach to socket, it is currently in use");
			}
			catch(System.Exception e)
			{
				m_logOutput.WriteDebugOutput(e.Message);
				if(listenCounter < 4)
				{
					listenCounter++;
					m_logOutput.WriteErrorOutput("Unable to listen to incoming connections, trying again...");
					// lets sleep for a few and try to listen again.						
					Thread.Sleep(5000); // 5 second
					this.StartListen();
				}
				else
				{
					m_logOutput.WriteErrorOutput("Unable to listen. Stopping.");
				}
				m_evtLog.WriteEntry("Unable to listen. \n"+e);
			}
		}

		public void StopListen()
		{
			// kill all threads, remove port lock...
			foreach(System.Threading.Thread communicationThread in m_clients)
			{
				communicationThread.Abort(); // Stop the thread.
			}
			m_clients.Clear();

			serverListener.Stop(); 
			m_logOutput.CloseLogs();
		}
	}
}
