/*
 * Runs the FTP client, and raw TCP sessions, against one server process that the shared fixture
 * starts for the whole class. The tests cover upload, listing, download, rename, delete, folders
 * and refused logins, and how the server copes with split or cut-off command lines and long runs
 * of PASV. All tests share the fixture's home folder, so each one removes what it creates there.
 * The raw-session tests read the greeting line before they send anything, and they wait for each
 * reply before the next command.
 */
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using Xunit;

namespace Evvotra.Tests
{
	/// <summary>
	/// The FTP client (EvvotraFTP) against the program's own FTP server started on this machine.
	/// </summary>
	public class FtpClientServerTests : IClassFixture<FtpServerFixture>
	{
		private readonly FtpServerFixture m_server;

		public FtpClientServerTests(FtpServerFixture server)
		{
			m_server = server;
		}

		/// <summary>
		/// Fails the test when login fails, with the server's last reply text as the message, so
		/// the refusal reason shows in the test output.
		/// </summary>
		private EvvotraFTP Connect(string user, string password)
		{
			EvvotraFTP ftp = new EvvotraFTP();
			Assert.True(ftp.Connect(m_server.Host, m_server.Port, user, password), ftp.LastServerResponseText);
			return ftp;
		}

		// A raw session on the control connection, logged in as the fixture's user.
		private static void LogIn(TcpClient client, out StreamReader reader, out StreamWriter writer)
		{
			// Each read waits at most five seconds, so a server that never answers fails the test
			// with an IOException instead of hanging it.
			client.ReceiveTimeout = 5000;
			reader = new StreamReader(client.GetStream());
			writer = new StreamWriter(client.GetStream());
			// AutoFlush sends each Write at once; without it the command stays in the writer's
			// buffer and ReadLine waits for a reply that was never asked for.
			writer.AutoFlush = true;
			// Reads and drops the greeting; the reply to USER is read but not checked, and only
			// the reply to PASS must start with 230.
			reader.ReadLine();
			writer.Write("USER " + FtpServerFixture.User + "\r\n");
			reader.ReadLine();
			writer.Write("PASS " + FtpServerFixture.Password + "\r\n");
			Assert.StartsWith("230", reader.ReadLine());
		}

		/// <summary>
		/// Matches NAME exactly, so case counts, and gives back the first matching row, or null
		/// when there is none.
		/// </summary>
		private static DataRow Find(DataTable listing, string name)
		{
			foreach (DataRow row in listing.Rows)
			{
				if ((string)row["NAME"] == name) return row;
			}
			return null;
		}

		[Fact]
		public void PutListGetRenameDelete()
		{
			// The seeded Random fills the 100000 bytes the same way on every run, so a failure can
			// be repeated.
			byte[] content = new byte[100000];
			new System.Random(7).NextBytes(content);
			string local = Path.Combine(m_server.Folder, "upload.bin");
			File.WriteAllBytes(local, content);
			EvvotraFTP ftp = Connect(FtpServerFixture.User, FtpServerFixture.Password);
			List<long> progress = new List<long>();
			// The list is locked both when adding and when checking, since the handler may run on
			// a thread other than the test's.
			ftp.Progress += (sender, e) => { lock (progress) progress.Add(e.BytesTransferred); };
			try
			{
				// A data connection to a host other than the client's own is refused, and the transfers go on.
				Assert.Equal(500, ftp.SendCommand("PORT 192,0,2,1,0,21"));

				Assert.True(ftp.Put(local, "data.bin"));
				// At least one progress report must equal the whole length, 100000.
				lock (progress) Assert.Contains((long)content.Length, progress);
				Assert.Equal(content, File.ReadAllBytes(Path.Combine(m_server.Home, "data.bin")));

				DataRow row = Find(ftp.List(), "data.bin");
				Assert.NotNull(row);
				// The listing's SIZE column is compared as text, for example "100000".
				Assert.Equal(content.Length.ToString(), row["SIZE"]);

				string back = Path.Combine(m_server.Folder, "download.bin");
				Assert.True(ftp.Get("data.bin", back, 0));
				Assert.Equal(content, File.ReadAllBytes(back));

				Assert.True(ftp.RenameFile("data.bin", "renamed.bin"));
				Assert.True(File.Exists(Path.Combine(m_server.Home, "renamed.bin")));
				Assert.False(File.Exists(Path.Combine(m_server.Home, "data.bin")));

				Assert.True(ftp.DeleteFile("renamed.bin"));
				Assert.False(File.Exists(Path.Combine(m_server.Home, "renamed.bin")));
			}
			finally
			{
				// Disconnecting in finally keeps a failed assertion from leaving a session open on
				// the shared server.
				ftp.Disconnect();
			}
		}

		[Fact]
		public void MakeAndRemoveFolder()
		{
			EvvotraFTP ftp = Connect(FtpServerFixture.User, FtpServerFixture.Password);
			try
			{
				Assert.True(ftp.MakeDirectory("folder"));
				Assert.True(Directory.Exists(Path.Combine(m_server.Home, "folder")));
				Assert.True(ftp.RemoveDirectory("folder"));
				Assert.False(Directory.Exists(Path.Combine(m_server.Home, "folder")));
			}
			finally
			{
				ftp.Disconnect();
			}
		}

		[Fact]
		public void CommandCutOffByTheClientEndsItsSession()
		{
			// The client sends part of a command line and goes away: the server stops reading that session.
			using (TcpClient client = new TcpClient(m_server.Host, m_server.Port))
			{
				new StreamReader(client.GetStream()).ReadLine();
				// Sends "USER tester" with no CR LF: 5 + 6 = 11 bytes. The using block then closes
				// the socket with the line unfinished.
				client.GetStream().Write(Encoding.ASCII.GetBytes("USER " + FtpServerFixture.User), 0, 5 + FtpServerFixture.User.Length);
			}
			// Half a second lets the server see the close. Over the next two seconds the server's
			// processor time must grow by less than one second.
			Thread.Sleep(500);
			double used = m_server.ProcessorSeconds;
			Thread.Sleep(2000);
			Assert.True(m_server.ProcessorSeconds - used < 1);
		}

		[Fact]
		public void CommandSentInPartsIsReadWhole()
		{
			// The user name comes in two pieces: the server joins them into one command line.
			using (TcpClient client = new TcpClient(m_server.Host, m_server.Port))
			{
				// NoDelay sends the first piece in its own segment instead of holding it back to
				// join the CR LF.
				client.NoDelay = true;
				client.ReceiveTimeout = 5000;
				StreamReader reader = new StreamReader(client.GetStream());
				StreamWriter writer = new StreamWriter(client.GetStream());
				writer.AutoFlush = true;
				reader.ReadLine();
				writer.Write("USER " + FtpServerFixture.User);
				// The pause lets the first piece reach the server alone before the line end
				// follows.
				Thread.Sleep(300);
				writer.Write("\r\n");
				Assert.Equal("331 User " + FtpServerFixture.User + " okay, need password.", reader.ReadLine());
				writer.Write("PASS " + FtpServerFixture.Password + "\r\n");
				Assert.StartsWith("230", reader.ReadLine());
			}
		}

		[Fact]
		public void PassiveModeGoesOnAfterTheLastPort()
		{
			// Each PASV takes the server's next port: more of them than there are ports, in sessions of a thousand.
			for (int session = 0; session < 63; session++)
			{
				using (TcpClient client = new TcpClient(m_server.Host, m_server.Port))
				{
					StreamReader reader;
					StreamWriter writer;
					LogIn(client, out reader, out writer);
					for (int i = 0; i < 1000; i++)
					{
						writer.Write("PASV\r\n");
						Assert.StartsWith("227", reader.ReadLine());
					}
					// QUIT, and a read of its reply, end each session before the socket closes.
					writer.Write("QUIT\r\n");
					reader.ReadLine();
				}
			}
		}

		[Fact]
		public void PassiveModeGivesBackThePortOfTheEarlierPasv()
		{
			// Two PASV in one session: the port of the first takes no more connections once the second is open.
			using (TcpClient client = new TcpClient(m_server.Host, m_server.Port))
			{
				StreamReader reader;
				StreamWriter writer;
				LogIn(client, out reader, out writer);
				writer.Write("PASV\r\n");
				string reply = reader.ReadLine();
				// The 227 reply ends in (h1,h2,h3,h4,p1,p2). For example, (127,0,0,1,195,80) gives
				// port 195 × 256 + 80 = 50000.
				string[] fields = reply.Substring(reply.IndexOf('(') + 1).TrimEnd(')').Split(',');
				int firstPort = int.Parse(fields[4]) * 256 + int.Parse(fields[5]);
				writer.Write("PASV\r\n");
				Assert.StartsWith("227", reader.ReadLine());
				// A connection to the first port must be refused, which the TcpClient constructor
				// reports as a SocketException.
				Assert.Throws<SocketException>(() => new TcpClient(m_server.Host, firstPort).Close());
			}
		}

		[Fact]
		public void WrongPasswordIsRefused()
		{
			EvvotraFTP ftp = new EvvotraFTP();
			Assert.False(ftp.Connect(m_server.Host, m_server.Port, FtpServerFixture.User, "wrong"));
			// After a refused login the client must no longer report itself connected.
			Assert.False(ftp.IsConnected);
		}

		[Fact]
		public void UserNotActivatedIsRefused()
		{
			EvvotraFTP ftp = new EvvotraFTP();
			// The fixture writes this user with the right password but activated set to false, so
			// only the activation flag refuses it.
			Assert.False(ftp.Connect(m_server.Host, m_server.Port, FtpServerFixture.InactiveUser, FtpServerFixture.Password));
		}
	}
}
