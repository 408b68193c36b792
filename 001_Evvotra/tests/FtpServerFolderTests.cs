using System.IO;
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
				Assert.True(ftp.Put(local, "VSL001/a.txt"));
				Assert.True(ftp.Put(local, "/VSL001/b.txt"));
				Assert.Equal("noon report", File.ReadAllText(Path.Combine(folder, "a.txt")));
				Assert.Equal("noon report", File.ReadAllText(Path.Combine(folder, "b.txt")));

				ftp.CurrentWorkingDirectory = "/VSL001/";
				Assert.True(ftp.Get("/VSL001/a.txt", back, 0));
				Assert.Equal("noon report", File.ReadAllText(back));
				Assert.True(ftp.RenameFile("/VSL001/a.txt", "c.txt"));
				Assert.True(File.Exists(Path.Combine(folder, "c.txt")));
				Assert.True(ftp.DeleteFile("/VSL001/b.txt"));
				Assert.Equal(new[] { Path.Combine(folder, "c.txt") }, Directory.GetFiles(folder));

				// A name outside the home is refused, and the transfer after it goes on.
				Assert.False(ftp.Get("../server.xml", back, 0));
				Assert.True(ftp.Get("c.txt", back, 0));
			}
			finally
			{
				ftp.Disconnect();
			}
		}
	}
}
