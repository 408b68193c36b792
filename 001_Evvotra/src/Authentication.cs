using System.Xml; // for our config files
using System.Diagnostics;
namespace Evvotra
{
	/// <summary>
	/// Summary description for Authentication.
	/// </summary>
	internal class Authentication
	{
		string username;
		string homeDirectory;
		bool restrictHome;

		private Authentication(string username, string homedirectory,bool restrictHome)
		{
			this.username = username;
			this.homeDirectory = homedirectory;
			this.restrictHome = restrictHome;
		}

		public string HomeDirectory
		{
			get
			{
				return this.homeDirectory;
			}
		}

		public string Username
		{
			get
			{
				return username;
			}
		}

		public bool RestrictHomeDirectory
		{
			get
			{
				return restrictHome;
			}
		}

		public static Authentication Authenticate(string username, string password,string configFile)
		{
			// authenticate off our xml config file and username and password supplied
			XmlDocument ftpUserConfig = new XmlDocument();
			ftpUserConfig.XmlResolver = null;
			ftpUserConfig.Load(configFile);
			EventLog evtLog = new System.Diagnostics.EventLog("Application",".","NorsaTec Server");

			// select our nodes
			foreach(XmlNode theUser in ftpUserConfig.SelectNodes("/Norsatecserver/ftpusers//user"))
			{
				// Validate the username and password and the account is active :)
				if(theUser.SelectSingleNode("name").InnerText == username  && 
					theUser.SelectSingleNode("password").InnerText == password &&
				theUser.SelectSingleNode("activated").InnerText == "true")
				{

					XmlNode node = theUser.SelectSingleNode("restricthome");
					bool restrict = false;
					if(node != null)
					{
						restrict = bool.Parse(theUser.SelectSingleNode("restricthome").InnerText);
					}
					// return our new user to FtpServerControl, which can init his connection under this
					// username class
					return new Authentication(username, theUser.SelectSingleNode("home").InnerText,restrict);
					
				}
			}

			return null; // user + supplied pass wasnt valid.
		}
	}
}
