// Stand-in for the ActiveX control behind ElroRix.DalbeLioResource, which wraps Windows' network
// API and can't be had off Windows. CreateObject finds it by its ProgId. It answers NetShareEnum for
// this machine from its Samba share configuration; every other member is not implemented.
namespace ElroRixStub
{
    using System;
    using System.Collections.Generic;
    using System.IO;
    using System.Runtime.InteropServices;

    [ProgId("ElroRix.DalbeLioResource")]
    public class DalbeLioResourceStub : ElroRix.DalbeLioResource
    {
        private const int ERROR_BAD_NETPATH = 53;
        private const int E_NOTIMPL = unchecked((int)0x80004001);

        public int NetShareEnum(string strServerName, ref object pvarNetShareInfo)
        {
            string server = (strServerName ?? "").TrimStart('\\');
            if (server != "" && !server.Equals("localhost", StringComparison.OrdinalIgnoreCase) &&
                !server.Equals(Environment.MachineName, StringComparison.OrdinalIgnoreCase))
            {
                return ERROR_BAD_NETPATH;
            }
            string path = Environment.GetEnvironmentVariable("SMB_CONF_PATH") ?? "/etc/samba/smb.conf";
            List<object[]> shares = new List<object[]>();
            object[] share = null;
            foreach (string rawLine in File.Exists(path) ? File.ReadAllLines(path) : new string[0])
            {
                string line = rawLine.Trim();
                if (line.StartsWith("[") && line.EndsWith("]"))
                {
                    string name = line.Substring(1, line.Length - 2).Trim();
                    share = null;
                    if (!name.Equals("global", StringComparison.OrdinalIgnoreCase))
                    {
                        share = new object[] { name, false, 1, -1, "", "" };
                        shares.Add(share);
                    }
                    continue;
                }
                int equals = line.IndexOf('=');
                if (share == null || line.StartsWith(";") || line.StartsWith("#") || equals < 0)
                {
                    continue;
                }
                string value = line.Substring(equals + 1).Trim();
                bool isTrue = Array.IndexOf(new[] { "yes", "true", "1" }, value.ToLowerInvariant()) >= 0;
                switch (line.Substring(0, equals).Trim().ToLowerInvariant())
                {
                    case "printable":
                        share[1] = isTrue;
                        break;
                    case "read only":
                        share[2] = isTrue ? 1 : 3;
                        break;
                    case "writable":
                    case "writeable":
                        share[2] = isTrue ? 3 : 1;
                        break;
                    case "max connections":
                        int maxUses = int.Parse(value);
                        share[3] = maxUses == 0 ? -1 : maxUses;
                        break;
                    case "comment":
                        share[4] = value;
                        break;
                    case "path":
                        share[5] = value;
                        break;
                }
            }
            object[,] info = new object[shares.Count, 6];
            for (int row = 0; row < shares.Count; row++)
            {
                string name = (string)shares[row][0];
                int type = name.Equals("IPC$", StringComparison.OrdinalIgnoreCase) ? 3 : (bool)shares[row][1] ? 1 : 0;
                shares[row][1] = name.EndsWith("$") ? type | unchecked((int)0x80000000) : type;
                for (int column = 0; column < 6; column++)
                {
                    info[row, column] = shares[row][column];
                }
            }
            pvarNetShareInfo = info;
            return 0;
        }

        public int NetConnectionEnum(string strServerName, string strQualifier, ref object pvarNetConnectionInfo) { return E_NOTIMPL; }

        public int NetFileClose(string strServerName, int dwFileId) { return E_NOTIMPL; }

        public int NetFileEnum(string strServerName, string strUserName, ref object pvarNetFileInfo) { return E_NOTIMPL; }

        public int NetSessionDel(string strServerName, string strClientName, short nSessionId) { return E_NOTIMPL; }

        public int NetSessionEnum(string strServerName, string strUserName, ref object pvarNetSessionInfo) { return E_NOTIMPL; }

        public int NetShareDel(string strServerName, string strNetName) { return E_NOTIMPL; }

        public int NetRemoteSharedResourceClose(string strResourceName, short bForce) { return E_NOTIMPL; }

        public int NetRemoteSharedResourceEnum(ref object pvarRemoteSharedResourceInfo) { return E_NOTIMPL; }

        public void AboutBox()
        {
        }
    }
}
