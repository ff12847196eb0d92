/*
 * Exposes the user lookup as a web method that hands its by-reference name and age arguments to
 * the COM business component.
 */
using System;
using System.ComponentModel;
using System.Web;
using System.Web.Services;
using VB6;

namespace UserService
{
	public partial class User : System.Web.Services.WebService
	{
		public User()
		{
			//CODEGEN: This call is required by the ASP.NET Web Services Designer
			InitializeComponent();
		}

		[WebMethod]
		public void GetUserData(String Username, ref String FirstName, ref String LastName, ref int Age)
		{
			// A new component instance is created on every call and is not kept between requests.
			VB6.BusinessComponentClass oBusinessComponent = new VB6.BusinessComponentClass();

			// The component takes the age as a short, so this checked cast throws an
			// OverflowException if Age is outside -32768 to 32767, for example 40000.
			short age = checked((short)Age);
			oBusinessComponent.GetUserData(ref Username, ref FirstName, ref LastName, ref age);
			// The short result widens back to int without loss.
			Age = age;
		}
		
		protected override void Dispose( bool disposing )
		{
			if(disposing)
				if(components != null)
					components.Dispose();
			base.Dispose(disposing);		
		}
	}
}
