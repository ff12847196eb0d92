/*
 * Looks up a user's names and age through a COM business component and returns them to remote
 * callers as one serializable record.
 */
using System;
using System.Web;
using System.Web.SessionState;
using VB6;

namespace RemoteUserData
{
	//Data struct to hold our data
	[Serializable()]
	public class UserDataHolder
	{
		public string FirstName;
		public string LastName;
		public int Age;

		public UserDataHolder()
		{
			FirstName="";
			LastName="";
			Age=0;
		}
	}

	/// <summary>
	/// Derives from MarshalByRefObject, so callers hold a proxy and each call runs in the hosting
	/// process.
	/// </summary>
	public class UserData : System.MarshalByRefObject
	{
		public UserData()
		{
		}

		// It's important to realize that you can run C# methods that 
		// call VB6 objects.
		public UserDataHolder GetUserData(string Username)
		{
			UserDataHolder MyUserData= new UserDataHolder();
			// The component reports age as a short, which is widened into the int Age field and
			// cannot overflow.
			short shortAge=0;
			BusinessComponentClass oBusinessComponent= new BusinessComponentClass();
			oBusinessComponent.GetUserData(ref Username,ref MyUserData.FirstName,ref MyUserData.LastName,ref shortAge);
			oBusinessComponent=null;
			MyUserData.Age=shortAge;
			return MyUserData;
		}
	
		// This can be called to test if a remote object connection exists.
		public void TestMe()
		{}

	}
}
