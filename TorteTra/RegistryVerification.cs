/*
 * Reads and writes installation settings as string values under the application's key in
 * HKEY_LOCAL_MACHINE\SOFTWARE, one subkey per application. WriteSiteID stores the site ID
 * encrypted with a fixed passphrase, then loads settings XML from myManager.GetClientData and
 * writes each non-empty entry, encrypting the two connection strings with the site ID as password.
 * ReturnSiteID and ReturnSQLConnection reverse these encryptions, and the Return methods near the
 * end are GetKey calls on the Installation subkey.
 */
using System;
using Microsoft.Win32;
using System.Xml;
using TorteTra;
using TorteTra.GlobalManagement;

namespace TorteTra
{
    public class RegistryVerification 
    {
        public Licensing myManager;

        public RegistryVerification()
        {
            myManager = new Licensing();
        }

        public String ReturnSiteID()
        {
            Encryption enc = new Encryption();
            Object o = null;
            try
            {
                // A missing key makes OpenSubKey return null and this call throw, which returns
                // empty.
                o = Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Ralmeno\Installation").GetValue("SiteID");
            }
            catch (Exception)
            {
                return "";
            }
            if (o.ToString() != "")
            {
                // Uses the same fixed passphrase that WriteSiteID encrypts with.
                return enc.DecryptMessage(o.ToString(), "SITE_ID_KEY_PLACEHOLDER");
            }
            else
            {
                return "";
            }
        }

        public bool UpdateRegistry(String siteID)
        {
            // DeleteSubKey throws when the key is absent or has subkeys, so this works only on an
            // existing, childless installation key.
            Registry.LocalMachine.DeleteSubKey(@"SOFTWARE\Ralmeno\Installation");
            // WriteSiteID always returns true, so this does too whenever it returns.
            if (WriteSiteID(siteID)) {
                return true;
            } else {
                return false;
            }
        }

        public bool WriteSiteID(String siteID)
        {
            RegistryKey currentUserKey = Registry.LocalMachine;
            // CreateSubKey opens the key writable, creating it if needed.
            RegistryKey RootKey = currentUserKey.CreateSubKey(@"SOFTWARE\Ralmeno\Installation");
            Encryption enc = new Encryption();
            RootKey.SetValue("SiteID", enc.EncryptMessage(siteID, "SITE_ID_KEY_PLACEHOLDER"));
            System.IO.StringReader sr = new System.IO.StringReader(myManager.GetClientData(siteID));

            XmlDocument doc = new XmlDocument();
            // A null resolver stops the document from loading external resources.
            doc.XmlResolver = null;
            doc.Load(sr);
            // Example: <Settings><DBName value="Sales"/></Settings> stores DBName = Sales in the
            // Installation key.
            foreach (XmlNode item in doc.DocumentElement.ChildNodes)
            {
                // Entries with an empty value are skipped and leave any earlier value in place.
                if (item.Attributes["value"].Value != "" && item.Attributes["value"].Value != null) {
                    if (item.Name.Equals("EmailServerIP"))
                    {
                        // The service address entries only create the matching application subkey;
                        // their values are not stored.
                        currentUserKey.CreateSubKey(@"SOFTWARE\Ralmeno\EmailServer");
                    }
                    else if (item.Name.Equals("PhoneLogIP"))
                    {
                        currentUserKey.CreateSubKey(@"SOFTWARE\Ralmeno\PhoneLog");
                    }
                    else if (item.Name.Equals("SystemMaintenanceIP"))
                    {
                        currentUserKey.CreateSubKey(@"SOFTWARE\Ralmeno\SystemMaintenance");
                    }
                    else if (item.Name.Equals("MessagingServerIP"))
                    {
                        currentUserKey.CreateSubKey(@"SOFTWARE\Ralmeno\MessagingServer");
                    }
                    else if (item.Name.Equals("DataAquisitionIP"))
                    {
                        currentUserKey.CreateSubKey(@"SOFTWARE\Ralmeno\DataAquisition");
                    }
                    else if (item.Name.Equals("SqlConnection") || item.Name.Equals("SqlLoginConnection"))
                    {
                        // Encrypted with the site ID as password; ReturnSQLConnection needs that
                        // same site ID to read them back.
                        RootKey.SetValue(item.Name, enc.EncryptMessage(item.Attributes["value"].Value, siteID));
                    }
                    else if (!item.Name.Equals("SAPwd") && !item.Name.Equals("SAUser"))
                    {
                        // Everything else except the SAPwd and SAUser entries is stored as plain
                        // text.
                        RootKey.SetValue(item.Name, item.Attributes["value"].Value);
                    }
                }         
            }
            return true;
        }

        public String[] ReturnKeys(String appName)
        {
            RegistryKey currentUserKey = Registry.LocalMachine;
            // OpenSubKey returns null for a missing application, making the call below throw and
            // the method return null.
            RegistryKey RootKey = currentUserKey.OpenSubKey(@"SOFTWARE\Ralmeno\" + appName);
            String[] returnValue = null;
            try
            {
                returnValue = RootKey.GetValueNames();
            }
            catch { }
            return returnValue;
        }

        public bool SetKey(String appName, String keyName, String keyValue)
        {
            RegistryKey currentUserKey = Registry.LocalMachine;
            // Creates the application subkey if missing before writing.
            RegistryKey Root = currentUserKey.CreateSubKey(@"SOFTWARE\Ralmeno\" + appName);
            Root.SetValue(keyName, keyValue);
            return true;
        }

        public String GetKey(String appName, String keyName) 
        {
            String retValue = "";
            RegistryKey currentUserKey = Registry.LocalMachine;
            try
            {
                // Empty when the subkey or the value is missing, since either null makes the chain
                // throw.
                retValue = currentUserKey.OpenSubKey(@"SOFTWARE\Ralmeno\" + appName).GetValue(keyName).ToString();
            }
            catch
            {
                retValue = "";
            }
            return retValue;
        }

        public bool VerifySiteID(String siteID) 
        {
            // Uses a new Licensing instance rather than myManager.
            Licensing vSiteID = new Licensing();
            return vSiteID.CheckSiteID(siteID);
        }

        public bool UpgradeClient(String siteID, String AppName) 
        {
            RegistryKey currentUserKey = Registry.LocalMachine;
            // Only ensures the application subkey exists; siteID plays no part.
            currentUserKey.CreateSubKey(@"SOFTWARE\Ralmeno\" + AppName);
            return true;
        }

        public bool IsValidApp(String AppName) 
        {
            RegistryKey currentUserKey = Registry.LocalMachine;
            // True exactly when the subkey opens; a null key makes GetValueNames throw.
            RegistryKey Root = currentUserKey.OpenSubKey(@"SOFTWARE\Ralmeno\" + AppName);
            bool returnValue = false;
            try
            {
                Root.GetValueNames();
                returnValue = true ;
            }
            catch
            {
                returnValue = false;
            }
            return returnValue;
        }

        public bool InstallService(String AppName, String[] appKeys, String[] appValues) 
        {
            bool returnValue = false;
            RegistryKey currentUserKey = Registry.LocalMachine;
            RegistryKey Root = currentUserKey.OpenSubKey(@"SOFTWARE\Ralmeno\" + AppName);
            try
            {
                Root.GetValueNames();
                returnValue = true;
            }
            catch
            {
                returnValue = false;
            }
            // Values are written only when the subkey already exists; otherwise nothing changes
            // and false is returned.
            if (returnValue) {
                // OpenSubKey opened the key read-only, so it is reopened writable before setting
                // values; appValues needs at least as many entries as appKeys.
                Root = currentUserKey.CreateSubKey(@"SOFTWARE\Ralmeno\" + AppName);
                for (int i = 0; i < appKeys.Length; i++)
                {
                    Root.SetValue(appKeys[i], appValues[i]);
                }
            }
            return returnValue;   
        }

        public String ReturnSQLConnection(String siteID, String dbType)
        {
            String retValue = "";
            Object o = null;
            try
            {

                RegistryKey currentUserKey = Registry.LocalMachine;
                RegistryKey RootKey = currentUserKey.OpenSubKey(@"SOFTWARE\Ralmeno\Installation");

                // Only login picks the login connection; any other dbType reads the main one.
                if (dbType.Equals("login")) {
                    o = RootKey.GetValue("SqlLoginConnection");
                } else {
                    o = RootKey.GetValue("SqlConnection");
                }
                // A missing key or value leaves retValue empty, which is still passed to
                // DecryptMessage.
                retValue = o.ToString();
            }
            catch
            {

            }
            Encryption enc = new Encryption();
            retValue = enc.DecryptMessage(retValue, siteID);

            return retValue;
        }

        public String ReturnDBType()
        {
            String retValue = GetKey("Installation", "DBType");
            if (retValue == "")
            {
                // This default sends RalmenoData calls down its ODBC branch.
                retValue = "MSSQL";
            }
            return retValue;
        }

        public String ReturnServerDirectory()
        {
            return GetKey("Installation", "ServerDirectory");
        }

        public String ReturnApplicationFlavor()
        {
            return GetKey("Installation", "ApplicationFlavor");
        }

        public String ReturnCompanyName()
        {
            return GetKey("Installation", "CompanyName");
        }

        public String ReturnArchiveDirectory()
        {
            return GetKey("Installation", "ArchiveDirectory");
        }

        public String ReturnDBName()
        {
            return GetKey("Installation", "DBName");
        }

        public String ReturnSQLServer()
        {
            return GetKey("Installation", "SQLServer");
        }

        public String ReturnLoginDBName()
        {
            return GetKey("Installation", "LoginDBName");
        }

        public String InternalMessagingIP()
        {
            return GetKey("Installation", "InternalMessagingIP");
        }

        public String ExternalMessagingIP()
        {
            return GetKey("Installation", "ExternalMessagingIP");
        }

        public String ReturnSmtpServer()
        {
            return GetKey("Installation", "SmtpServer");
        }

        public String ReturnSmtpDirectory()
        {
            return GetKey("Installation", "SmtpDirectory");
        }

        public String ReturnWebAddress()
        {
            return GetKey("Installation", "WebAddress");
        }

        public String ReturnEmailDomain()
        {
            return GetKey("Installation", "EmailDomain");
        }

        public String ReturnEmailDirectory()
        {
            return GetKey("Installation", "EmailDirectory");
        }

        public String ReturnLogFileDirectory()
        {
            // Reads the MonitorLogFileDirectory value.
            return GetKey("Installation", "MonitorLogFileDirectory");
        }

        public String ReturnInternalMessagingServer() 
        {
            // Reads the same value as InternalMessagingIP, just as ReturnExternalMessagingServer
            // matches ExternalMessagingIP.
            return GetKey("Installation", "InternalMessagingIP");
        }

        public String ReturnExternalMessagingServer()
        {
            return GetKey("Installation", "ExternalMessagingIP");
        }
        
    }
}
