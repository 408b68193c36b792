using System;
using System.IO;
using System.IO.Compression;

namespace Evvotra.ZIP
{
	/// <summary>
	/// Compression levels of a zip archive, from stored (no compression) to best.
	/// </summary>
	public enum COMPRESS_LEVEL
	{
		ZIP_STORE = 0,
		ZIP_FASTEST = 1,
		ZIP_DEFAULT = 6,
		ZIP_BEST = 9
	}

	/// <summary>
	/// Called while a file is added to or extracted from an archive. Returning false stops the copy.
	/// </summary>
	public delegate bool ZIPCALLBACKFUN(long iFileLength, long iSoFar, object pUserData);

	/// <summary>
	/// A standard zip archive: one archive open at a time, created or opened by path, its entries
	/// addressed by index.
	/// </summary>
	public class ZipArchive
	{
		private const int BUFFER_SIZE = 65536;
		private System.IO.Compression.ZipArchive m_archive;
		private COMPRESS_LEVEL m_level = COMPRESS_LEVEL.ZIP_DEFAULT;

		public COMPRESS_LEVEL CompressionLevel
		{
			get { return m_level; }
			set { m_level = value; }
		}

		/// <summary>
		/// Creates a new, empty archive at the path, replacing any file there.
		/// </summary>
		public void Create(string path)
		{
			Close();
			m_archive = new System.IO.Compression.ZipArchive(new FileStream(path, FileMode.Create, FileAccess.ReadWrite), ZipArchiveMode.Update);
		}

		/// <summary>
		/// Opens an existing archive for reading. A file that is not a zip archive throws.
		/// </summary>
		public void Open(string path)
		{
			Close();
			FileStream stream = new FileStream(path, FileMode.Open, FileAccess.Read);
			try
			{
				m_archive = new System.IO.Compression.ZipArchive(stream, ZipArchiveMode.Read);
			}
			catch
			{
				stream.Close();
				throw;
			}
		}

		/// <summary>
		/// Writes and closes the open archive, if any.
		/// </summary>
		public void Close()
		{
			if (m_archive != null) m_archive.Dispose();
			m_archive = null;
		}

		public int FileCount
		{
			get { return m_archive == null ? 0 : m_archive.Entries.Count; }
		}

		public string GetFileName(int index)
		{
			return m_archive.Entries[index].FullName;
		}

		public long GetFileSize(int index)
		{
			return m_archive.Entries[index].Length;
		}

		public long GetFileSizeZ(int index)
		{
			return m_archive.Entries[index].CompressedLength;
		}

		public DateTime GetFileDate(int index)
		{
			return m_archive.Entries[index].LastWriteTime.DateTime;
		}

		/// <summary>
		/// Returns the index of the entry with that name, or -1.
		/// </summary>
		public int FindFile(string name)
		{
			if (m_archive == null) return -1;
			for (int i = 0; i < m_archive.Entries.Count; i++)
			{
				if (string.Compare(m_archive.Entries[i].FullName, name, true) == 0) return i;
			}
			return -1;
		}

		/// <summary>
		/// Adds the file at sourcePath to the open archive under entryName, at the archive's
		/// compression level.
		/// </summary>
		public bool AddFile(string sourcePath, string entryName, ZIPCALLBACKFUN callback, object userData)
		{
			System.IO.Compression.CompressionLevel level = m_level >= COMPRESS_LEVEL.ZIP_DEFAULT ? System.IO.Compression.CompressionLevel.Optimal
				: m_level == COMPRESS_LEVEL.ZIP_STORE ? System.IO.Compression.CompressionLevel.NoCompression : System.IO.Compression.CompressionLevel.Fastest;
			using (FileStream source = new FileStream(sourcePath, FileMode.Open, FileAccess.Read))
			{
				ZipArchiveEntry entry = m_archive.CreateEntry(entryName, level);
				entry.LastWriteTime = File.GetLastWriteTime(sourcePath);
				using (Stream target = entry.Open())
				{
					return Copy(source, target, source.Length, callback, userData);
				}
			}
		}

		/// <summary>
		/// Extracts the entry at index into folder under fileName.
		/// </summary>
		public bool ExtractFile(int index, string folder, string fileName, ZIPCALLBACKFUN callback, object userData)
		{
			ZipArchiveEntry entry = m_archive.Entries[index];
			string target = Path.Combine(folder, fileName);
			bool done;
			using (Stream source = entry.Open())
			using (FileStream output = new FileStream(target, FileMode.Create, FileAccess.Write))
			{
				done = Copy(source, output, entry.Length, callback, userData);
			}
			File.SetLastWriteTime(target, entry.LastWriteTime.DateTime);
			return done;
		}

		private static bool Copy(Stream source, Stream target, long length, ZIPCALLBACKFUN callback, object userData)
		{
			byte[] buffer = new byte[BUFFER_SIZE];
			long soFar = 0;
			int read;
			while ((read = source.Read(buffer, 0, buffer.Length)) > 0)
			{
				target.Write(buffer, 0, read);
				soFar += read;
				if (callback != null && !callback(length, soFar, userData)) return false;
			}
			return true;
		}
	}
}
