/*
 * Sends transfers, renames, deletes and folder commands whose names carry a folder part to the
 * shared server, then checks the outcome on disk under the fixture's home. Each test makes and
 * removes its own folder there.
 */
using System.IO;
using System.Linq;
using Xunit;

namespace Evvotra.Tests
{
	/// <summary>
	/// File names that hold a folder on the FTP server: one that starts with "/" lies in the user's home, any other in the
	/// current folder.
	/// </summary>
	public class FtpServerFolderTests : IClassFixture<FtpServerFixture>
	{
		private readonly FtpServerFixture m_server;

		public FtpServerFolderTests(FtpServerFixture server)
		{
			m_server = server;
		}

		[Fact]
		public void NamesWithAFolderAreStoredFetchedRenamedAndDeleted()
		{
			string local = Path.Combine(m_server.Folder, "report.txt");
			string back = Path.Combine(m_server.Folder, "back.txt");
			string folder = Path.Combine(m_server.Home, "VSL001");
			File.WriteAllText(local, "noon report");
			EvvotraFTP ftp = new EvvotraFTP();
			Assert.True(ftp.Connect(m_server.Host, m_server.Port, FtpServerFixture.User, FtpServerFixture.Password));
			try
			{
				Assert.True(ftp.MakeDirectory("VSL001"));
				// One file is stored under a relative name and one under a name starting with "/".
				// Both must land in VSL001, since the current folder is still the home.
				Assert.True(ftp.Put(local, "VSL001/a.txt"));
				Assert.True(ftp.Put(local, "/VSL001/b.txt"));
				Assert.Equal("noon report", File.ReadAllText(Path.Combine(folder, "a.txt")));
				Assert.Equal("noon report", File.ReadAllText(Path.Combine(folder, "b.txt")));

				ftp.CurrentWorkingDirectory = "/VSL001/";
				Assert.True(ftp.Get("/VSL001/a.txt", back, 0));
				Assert.Equal("noon report", File.ReadAllText(back));
				// The new name has no folder part, so it is taken in the current folder, VSL001.
				Assert.True(ftp.RenameFile("/VSL001/a.txt", "c.txt"));
				Assert.True(File.Exists(Path.Combine(folder, "c.txt")));
				Assert.True(ftp.DeleteFile("/VSL001/b.txt"));
				// After the rename and the delete, c.txt must be the only file left in VSL001.
				Assert.Equal(new[] { Path.Combine(folder, "c.txt") }, Directory.GetFiles(folder));

				// A name outside the home is refused, and the transfer after it goes on.
				Assert.False(ftp.Get("../server.xml", back, 0));
				// Using the plain name c.txt relies on the current folder still being VSL001.
				Assert.True(ftp.Get("c.txt", back, 0));
			}
			finally
			{
				ftp.Disconnect();
			}
		}

		[Fact]
		public void GoingUpStopsAtTheHomeAndFoldersAreMadeAndRemovedByPath()
		{
			string folder = Path.Combine(m_server.Home, "Docs");
			EvvotraFTP ftp = new EvvotraFTP();
			Assert.True(ftp.Connect(m_server.Host, m_server.Port, FtpServerFixture.User, FtpServerFixture.Password));
			try
			{
				// Going up from the home is refused, and the server goes on.
				Assert.Equal(550, ftp.SendCommand("CDUP"));
				Assert.Equal(550, ftp.SendCommand("CWD .."));

				Assert.True(ftp.MakeDirectory("Docs/2026"));
				Assert.True(ftp.MakeDirectory("/Docs/2027"));
				// Sorted, because GetDirectories gives no fixed order.
				Assert.Equal(new[] { Path.Combine(folder, "2026"), Path.Combine(folder, "2027") }, Directory.GetDirectories(folder).OrderBy(d => d));

				Assert.Equal(250, ftp.SendCommand("CWD Docs"));
				Assert.True(ftp.RemoveDirectory("/Docs/2026"));
				// After CWD Docs, the relative name 2027 means Docs/2027.
				Assert.True(ftp.RemoveDirectory("2027"));
				Assert.Empty(Directory.GetDirectories(folder));
				Assert.Equal(250, ftp.SendCommand("CDUP"));
				// CDUP brings the current folder back to the home, so "Docs" is found there, and
				// it is empty by now.
				Assert.True(ftp.RemoveDirectory("Docs"));
				Assert.False(Directory.Exists(folder));
			}
			finally
			{
				ftp.Disconnect();
			}
		}
	}
}
