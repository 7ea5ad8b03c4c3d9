/*
 * Shared constants: connection and read timeouts, a server port and name, request command strings,
 * and the status strings for replies.
 */
namespace CACommon
{
    public static class CConstants
    {
        public const int CONNECTION_TIMEOUT = 1000;
        public const int READ_TIMEOUT = 1000;

        public const int CASERVER_PORT = 9001;
        public const string CASERVER_NAME = "N000";

        /// <summary>
        /// Request command names, kept as plain string constants.
        /// </summary>
        public const string REQUESTID = "GREQUESTID";
        public const string REGISTERKEY = "GREGISTERKEY";
        public const string REQUESTNODEKEY = "GREQUESTNODEKEY";
        public const string CHECKIDKEY = "GCHECKIDKEY";
        public const string UNREGISTER = "GUNREGISTER";
        public const string REQUESTCHATNODE = "GREQUESTCHATNODE";

        public const string OK = "OK";
        public const string ERROR = "ERROR"; 

    }

   

}
