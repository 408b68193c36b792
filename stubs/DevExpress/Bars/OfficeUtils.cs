// Stands in for DevExpress.Office.Utils: the stream helper that the program calls to put a text into a stream
// before handing the stream to a report's LoadLayout. The text is written at the stream's position in the encoding
// given, and the stream is set back to where the text starts, ready to be read.
using System.IO;
using System.Text;

namespace DevExpress.Office.Utils
{
    public static class StreamExtensions
    {
        public static void Write(this Stream stream, string value, Encoding encoding)
        {
            long start = stream.Position;
            byte[] bytes = encoding.GetBytes(value ?? "");
            stream.Write(bytes, 0, bytes.Length);
            stream.Position = start;
        }
    }
}
