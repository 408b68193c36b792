using System;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;

namespace Evvotra.Tests
{
	/// <summary>
	/// Starts the FTP server through its own start (Evvotra.exe PORT CONFIG) in a fresh folder, with
	/// one activated and one deactivated user, and stops it when the tests are done.
	/// </summary>
	public sealed class FtpServerFixture : IDisposable
	{
		public const string User = "tester";
		public const string Password = "secret";
		public const string InactiveUser = "sleeper";
		public readonly string Host = Dns.GetHostName();
		public readonly int Port;
		public readonly string Folder;
		public readonly string Home;
		private readonly Process m_server;

		public FtpServerFixture()
		{
			Folder = Path.Combine(Path.GetTempPath(), "evvotra-tests-" + Guid.NewGuid().ToString("N"));
			Home = Path.Combine(Folder, "ftproot");
			Directory.CreateDirectory(Home);
			Directory.CreateDirectory(Path.Combine(Folder, "logs"));
			File.WriteAllText(Path.Combine(Folder, "server.xml"),
				"<Norsatecserver><routerConfig>server.xml</routerConfig>" +
				"<logFiles><activityLog>logs/activity.log</activityLog><errorLog>logs/error.log</errorLog><debugLog>logs/debug.log</debugLog></logFiles>" +
				"<ftpusers>" +
				"<user><name>" + User + "</name><password>" + Password + "</password><activated>true</activated><home>ftproot</home><restricthome>true</restricthome></user>" +
				"<user><name>" + InactiveUser + "</name><password>" + Password + "</password><activated>false</activated><home>ftproot</home></user>" +
				"</ftpusers></Norsatecserver>");

			TcpListener probe = new TcpListener(Dns.GetHostEntry(Host).AddressList[0], 0);
			probe.Start();
			Port = ((IPEndPoint)probe.LocalEndpoint).Port;
			probe.Stop();

			string exe = typeof(Evvotra.ZIP.ZipArchive).Assembly.Location;
			bool mono = Type.GetType("Mono.Runtime") != null;
			ProcessStartInfo start = new ProcessStartInfo(mono ? "mono" : exe, (mono ? "\"" + exe + "\" " : "") + Port + " server.xml");
			start.WorkingDirectory = Folder;
			start.UseShellExecute = false;
			m_server = Process.Start(start);

			for (int i = 0; i < 100; i++)
			{
				try
				{
					using (TcpClient client = new TcpClient(Host, Port)) return;
				}
				catch (SocketException)
				{
					Thread.Sleep(100);
				}
			}
			throw new InvalidOperationException("The FTP server did not start");
		}

		/// <summary>
		/// The processor time in seconds that the server has used so far, from /proc (Mono gives none for another process):
		/// user and system time, in ticks of 1/100 s.
		/// </summary>
		public double ProcessorSeconds
		{
			get
			{
				string[] stat = File.ReadAllText("/proc/" + m_server.Id + "/stat").Split(')')[1].Split(' ');
				return (long.Parse(stat[12]) + long.Parse(stat[13])) / 100.0;
			}
		}

		public void Dispose()
		{
			if (!m_server.HasExited) m_server.Kill();
			m_server.WaitForExit();
			try { Directory.Delete(Folder, true); } catch (IOException) { }
		}
	}
}
