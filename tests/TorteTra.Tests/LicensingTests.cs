/*
 * Expects the licensing service to refuse SITE-1: VerifySiteID returns false and GetClientData
 * raises a SOAP fault.
 */
using System.Web.Services.Protocols;
using NUnit.Framework;
using TorteTra;

public class LicensingTests
{
    [Test]
    public void LicenceCheckIsRefused()
    {
        Assert.IsFalse(new RegistryVerification().VerifySiteID("SITE-1"));
        Assert.Throws<SoapException>(() => new RegistryVerification().myManager.GetClientData("SITE-1"));
    }
}
