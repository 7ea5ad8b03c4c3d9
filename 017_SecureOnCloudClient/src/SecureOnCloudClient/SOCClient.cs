/*
 * Registers this client with a remote service and keeps that registration polled in the
 * background. Register encrypts a request, sends it over a CClientConnection and decrypts a
 * '|'-separated reply. The reply's first field is the status, the second the client name and the
 * third the days remaining. On success a background thread resends the same request every
 * TimeToReconnect milliseconds. Unregister sends a different request, disconnects and stops that
 * thread, so it depends on Register having set up both the connection and the thread.
 */
using CACommon;
using System;
using System.Text;
using System.Threading;

namespace SecureOnCloudClient
{
    public class SOCClient
    {
        private string CA_IP = "";
        private int CA_Port = 0;
        private int TimeToReconnect = 1000;
        private CClientConnection CAConnection = null;
        private object _lockerKey = new object();
        private byte[] bMessage = null;
        private byte[] rxBytes = null;
        private string sTX = "";
        private string sRX = "";

        private Thread RequestOutThread = null;
        public bool bConnected { get; set; } = false;
        public string ClientName { get; set; }
        public int DaysRemaining { get; set; } = 0;

        private object _lockerClient = new object();

        public SOCClient(string l_CA_IP, int l_CA_Port, int l_TimeToReconnect)
        {
            CAConnection = null;
            CA_IP = l_CA_IP;
            CA_Port = l_CA_Port;

            TimeToReconnect = l_TimeToReconnect;
            // Floors the polling interval, so a requested 500 becomes 1000 and the loop waits at
            // least a second between requests.
            if (TimeToReconnect < 1000)
            {
                TimeToReconnect = 1000;
            }
        }


        public bool Register()
        {
            try
            {
                // Only a failed new connection resets this to false, so a bad or missing reply
                // still leaves it true.
                bConnected = true;
                // An existing connection is reused, so calling Register again sends over the same
                // connection.
                if (CAConnection == null)
                {
                    CAConnection = new CClientConnection(CA_IP, CA_Port);
                    if (!CAConnection.Connect())
                    {
                        bConnected = false;
                        return false;
                    }
                }
                sTX = CEnc.SEncrypt("GREGISTERKEY");
                bMessage = Encoding.ASCII.GetBytes(sTX);
                CAConnection.Send(bMessage);
                rxBytes = CAConnection.Read();
                string[] Resp;
                if (rxBytes != null)
                {
                    sRX = CEnc.SDecrypt(Encoding.ASCII.GetString(rxBytes));
                    Resp = sRX.Split('|');
                    // A reply with too few fields, such as "OK" alone, throws here and is ignored,
                    // leaving the old name and days. The status check below still runs.
                    // "OK|Alpha|30" sets name "Alpha" and 30 days.
                    try
                    {
                        ClientName = Resp[1];
                        DaysRemaining = int.Parse(Resp[2]);
                    }
                    catch
                    {
                    }
                    if (Resp[0] != "OK")
                    {
                        return false;
                    }
                }
                else
                {
                    return false;
                }
                // Each successful Register starts another polling thread.
                RequestOutThread = new Thread(RequestOutChat);
                RequestOutThread.Start();
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }
        public bool Unregister()
        {
            try
            {
                // If Register never created a connection, CAConnection is null, the exception is
                // caught and false is returned.
                sTX = CEnc.SEncrypt("GUNREGISTER");
                bMessage = Encoding.ASCII.GetBytes(sTX);
                CAConnection.Send(bMessage);
                rxBytes = CAConnection.Read();
                if (rxBytes != null)
                {
                    // The reply is decoded but never checked, so the result does not depend on its
                    // content.
                    sRX = CEnc.SDecrypt(Encoding.ASCII.GetString(rxBytes));
                }
                Thread.Sleep(100);
                CAConnection.Disconnect();
                // Any exception from stopping the thread is ignored.
                try
                {
                    RequestOutThread.Abort();
                }
                catch
                {
                }
                return true;
            }
            catch (Exception)
            {
                return false;
            }
        }
        /// <summary>
        /// Loops until the thread is aborted. Only an exception or a null reply counts as a
        /// failure; the reply's content is ignored.
        /// </summary>
        private void RequestOutChat()
        {
            int ErrCount = 0;
            while (true == true)
            {
                bool _b = true;
                try
                {
                    string _TX = CEnc.SEncrypt("GREGISTERKEY");
                    _b = CAConnection.Send(Encoding.ASCII.GetBytes(_TX));
                    rxBytes = CAConnection.Read();
                    if (rxBytes == null)
                    {
                        _b = false;
                    }
                }
                catch
                {
                    _b = false;
                }
                if (_b == false)
                {
                    ErrCount++;
                }
                else
                {
                    ErrCount = 0;
                }

                // Counts consecutive failures: fail, fail, success resets to zero, while three
                // fails in a row rebuild the connection. The result of Connect is not checked, so
                // failures keep counting toward the next rebuild.
                if (ErrCount >= 3)
                {
                    ErrCount = 0;
                    CAConnection = new CClientConnection(CA_IP, CA_Port);
                    CAConnection.Connect();
                }
                // Sleeps after every attempt, whether it succeeded or failed.
                Thread.Sleep(TimeToReconnect);
            }
        }
    }
}
