/*
 * Builds SOAP requests for GetUserData by hand, posts them to Service1.asmx under the web host on
 * port 8083, and checks the filled-in user and the fault for an age too large for a short.
 */
using System;
using System.IO;
using System.Net;
using WebHost;
using Xunit;

public class UserTests
{
    static string Call(string username, int age)
    {
        WebClient client = new WebClient();
        client.Headers["Content-Type"] = "text/xml; charset=utf-8";
        client.Headers["SOAPAction"] = "\"http://tempuri.org/GetUserData\"";
        try
        {
            return client.UploadString("http://127.0.0.1:8083/Service1.asmx",
                "<soap:Envelope xmlns:soap=\"http://schemas.xmlsoap.org/soap/envelope/\"><soap:Body>" +
                "<GetUserData xmlns=\"http://tempuri.org/\"><Username>" + username + "</Username>" +
                "<FirstName /><LastName /><Age>" + age + "</Age></GetUserData></soap:Body></soap:Envelope>");
        }
        catch (WebException e)
        {
            // The service answers a fault with an error status, so UploadString throws; the fault
            // body is then read from the exception's response.
            return new StreamReader(e.Response.GetResponseStream()).ReadToEnd();
        }
    }

    [Fact]
    public void GetUserDataFillsTheUserAndRefusesAnAgeOutsideAShort()
    {
        using (new HostProcess(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../src"), 8083))
        {
            Assert.Contains("<FirstName>Mary</FirstName><LastName>Jones</LastName><Age>35</Age>", Call("mjones", 0));
            // 40000 is above 32767, the largest short, so the service cannot read the Age and
            // answers with an overflow fault.
            string fault = Call("mjones", 40000);
            Assert.Contains("<soap:Fault>", fault);
            Assert.Contains("System.OverflowException", fault);
        }
    }
}
