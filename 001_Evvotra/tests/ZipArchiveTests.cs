/*
 * Each test gets a fresh temp folder, which Dispose deletes with everything in it. The tests write
 * an archive and read it back through ZipArchive, and check that opening a file that is not an
 * archive throws and leaves nothing open.
 */
using System;
using System.Collections.Generic;
using System.IO;
using Evvotra.ZIP;
using Xunit;

namespace Evvotra.Tests
{
	public class ZipArchiveTests : IDisposable
	{
		private readonly string m_folder = Path.Combine(Path.GetTempPath(), "evvotra-zip-" + Guid.NewGuid().ToString("N"));

		public ZipArchiveTests()
		{
			Directory.CreateDirectory(m_folder);
		}

		public void Dispose()
		{
			Directory.Delete(m_folder, true);
		}

		[Fact]
		public void ArchiveOfTwoFilesReadsBack()
		{
			string first = Path.Combine(m_folder, "first.txt");
			string second = Path.Combine(m_folder, "second.bin");
			File.WriteAllText(first, new string('a', 50000));
			byte[] data = new byte[30000];
			new Random(3).NextBytes(data);
			File.WriteAllBytes(second, data);
			// The seconds are even because zip stores times to two seconds, so this date reads
			// back exactly.
			DateTime date = new DateTime(2024, 5, 6, 7, 8, 10);
			File.SetLastWriteTime(first, date);
			File.SetLastWriteTime(second, date);
			List<long> progress = new List<long>();
			// Each file is under 64 KiB, so it is copied in one read. The callback fires once per
			// file, with the full length as the count so far.
			ZIPCALLBACKFUN callback = (length, soFar, userData) => { progress.Add(soFar); return true; };

			ZipArchive zip = new ZipArchive();
			zip.CompressionLevel = COMPRESS_LEVEL.ZIP_BEST;
			zip.Create(Path.Combine(m_folder, "archive.zip"));
			Assert.True(zip.AddFile(first, "first.txt", callback, 0));
			Assert.True(zip.AddFile(second, "second.bin", callback, 0));
			zip.Close();
			// One report per added file, in the order added: 50000, then 30000.
			Assert.Equal(new long[] { 50000, 30000 }, progress.ToArray());

			zip.Open(Path.Combine(m_folder, "archive.zip"));
			Assert.Equal(2, zip.FileCount);
			Assert.Equal("first.txt", zip.GetFileName(0));
			Assert.Equal("second.bin", zip.GetFileName(1));
			Assert.Equal(1, zip.FindFile("second.bin"));
			Assert.Equal(-1, zip.FindFile("none"));
			Assert.Equal(50000, zip.GetFileSize(0));
			// 50000 repeated 'a' bytes at the best level must pack into under 1000 bytes.
			Assert.True(zip.GetFileSizeZ(0) < 1000);
			Assert.Equal(30000, zip.GetFileSize(1));
			Assert.Equal(date, zip.GetFileDate(1));

			string target = Path.Combine(m_folder, "out");
			Directory.CreateDirectory(target);
			Assert.True(zip.ExtractFile(1, target, "second.bin", callback, 0));
			zip.Close();
			Assert.Equal(data, File.ReadAllBytes(Path.Combine(target, "second.bin")));
		}

		[Fact]
		public void OpeningAFileThatIsNotAnArchiveThrows()
		{
			string path = Path.Combine(m_folder, "plain.txt");
			File.WriteAllText(path, "not an archive");
			ZipArchive zip = new ZipArchive();
			Assert.ThrowsAny<Exception>(() => zip.Open(path));
			// The failed Open must leave no archive behind, so FileCount falls back to 0.
			Assert.Equal(0, zip.FileCount);
			zip.Close();
		}
	}
}
