/*
 * Hosts the ASP.NET application object, whose only work is creating a component container when
 * each instance is built; every application and session handler is present but does nothing.
 */
using System;
using System.ComponentModel;
using System.Web;
using System.Web.SessionState;
namespace RemoteUserData
{
	public class Global : System.Web.HttpApplication
	{
		/// <summary> 
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.IContainer components;

		public Global()
		{
			// Fills the designer-managed components field before any event handler can run.
			InitializeComponent();
		}	
		
		#region Web Form Designer generated code
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		[System.Diagnostics.DebuggerStepThrough]
		private void InitializeComponent()
		{    
			this.components = new System.ComponentModel.Container();
		}
		#endregion

		/// <summary>
		/// ASP.NET binds these handlers by name, so renaming one stops it being called.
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
