namespace Evvotra
{
	/// <summary>
	/// Starts the FTP server: Evvotra.exe [port] [configuration file]
	/// </summary>
	static class Program
	{
		static void Main(string[] args)
		{
			int port = args.Length > 0 ? int.Parse(args[0]) : 21;
			string configFile = args.Length > 1 ? args[1] : "EvvotraServer.xml";
			new EvvotraServerListener(port, configFile).StartListen();
		}
	}
}
