using System.Text;

namespace Evvotra
{
    enum FtpType
    {
        Ascii, Binary, Image
    }

}
