using System;
using System.IO;
using System.Net;

namespace AICore_General
{
	/// <summary>Downloads files from the update FTP server with the account set on it.</summary>
	public class ftpClient
	{
		private string _nameMessage = "";
		private string _pwdMessage = "";

		public string userName { get; set; }
		public string userPWD { get; set; }

		public string GetReturnNameMessage
		{
			get { return _nameMessage; }
		}

		public string GetReturnPwdMessage
		{
			get { return _pwdMessage; }
		}

		/// <summary>Logs in to the host and keeps the server's answers to the user name and the password.</summary>
		public void LogInFTP(string userName, string userPwd, string host)
		{
			this.userName = userName;
			userPWD = userPwd;
			try
			{
				var request = (FtpWebRequest)WebRequest.Create("ftp://" + host + "/");
				request.Method = WebRequestMethods.Ftp.PrintWorkingDirectory;
				request.Credentials = new NetworkCredential(userName, userPwd);
				using (var response = (FtpWebResponse)request.GetResponse())
				{
					_nameMessage = response.BannerMessage?.Trim() ?? "";
					_pwdMessage = response.WelcomeMessage?.Trim() ?? "";
				}
			}
			catch (WebException ex)
			{
				_nameMessage = "Login to " + host + " failed.";
				_pwdMessage = ex.Message;
			}
		}

		/// <summary>Copies the remote file to the local one; False when it could not be fetched.</summary>
		public bool FTPDownLoad(string localFile, string remoteFile)
		{
			try
			{
				var request = (FtpWebRequest)WebRequest.Create(remoteFile);
				request.Method = WebRequestMethods.Ftp.DownloadFile;
				request.Credentials = new NetworkCredential(userName, userPWD);
				request.UseBinary = true;
				using (var response = (FtpWebResponse)request.GetResponse())
				using (var remote = response.GetResponseStream())
				using (var local = File.Create(localFile))
				{
					remote.CopyTo(local);
				}
				return true;
			}
			catch (Exception ex)
			{
				aiUtilities.WriteLog(remoteFile + ": " + ex.Message, aiUtilities.logFiles.ErrorsLog, aiUtilities.logLevel.Error, "ftpClient");
				return false;
			}
		}
	}
}
