/*
 * Defines the ASP.NET application class for the user lookup service; each application, session and
 * request lifecycle handler is present but empty.
 */
using System;
using System.Web;
using System.Web.SessionState;

namespace UserService
{
	public partial class Global : System.Web.HttpApplication
	{
		public Global()
		{
			InitializeComponent();
		}	
		
		/// <summary>
		/// The handlers below add no behaviour, so startup, per-request authentication, error
		/// handling and shutdown add nothing at the application level.
		/// </summary>
		public void Application_Start(Object sender, EventArgs e)
		{

		}
 
		public void Session_Start(Object sender, EventArgs e)
		{

		}

		public void Application_BeginRequest(Object sender, EventArgs e)
		{

		}

		public void Application_AuthenticateRequest(Object sender, EventArgs e)
		{

		}

		public void Application_Error(Object sender, EventArgs e)
		{

		}

		public void Session_End(Object sender, EventArgs e)
		{

		}

		public void Application_End(Object sender, EventArgs e)
		{

		}
	}
}
