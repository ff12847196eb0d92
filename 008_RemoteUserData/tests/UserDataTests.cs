/*
 * Runs the web host over the src folder on port 8082, then calls the UserData object through
 * Remoting over HTTP with the binary formatter and checks the name and age returned for mjones.
 */
using System;
using System.Collections;
using System.IO;
using System.Runtime.Remoting.Channels;
using System.Runtime.Remoting.Channels.Http;
using RemoteUserData;
using WebHost;
using Xunit;

public class UserDataTests
{
    [Fact]
    public void GetUserDataAnswersARemotingClient()
    {
        using (new HostProcess(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../src"), 8082))
        {
            HttpClientChannel channel = new HttpClientChannel(new Hashtable(), new BinaryClientFormatterSinkProvider());
            // The channel is registered for the whole process, so the finally block unregisters it
            // and it does not carry over into other tests.
            ChannelServices.RegisterChannel(channel, false);
            try
            {
                // GetObject only builds a proxy, so the server is first contacted at TestMe.
                UserData userData = (UserData)Activator.GetObject(typeof(UserData), "http://127.0.0.1:8082/UserData.rem");
                userData.TestMe();
                UserDataHolder user = userData.GetUserData("mjones");
                Assert.Equal(new object[] { "Mary", "Jones", 35 }, new object[] { user.FirstName, user.LastName, user.Age });
            }
            finally
            {
                ChannelServices.UnregisterChannel(channel);
            }
        }
    }
}
