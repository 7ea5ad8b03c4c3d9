/*
 * CClientConnection is a thin wrapper that passes connect, send, read, liveness-check and
 * disconnect calls to one CTCPClient. CTCPClient owns a TcpClient that is created on each connect
 * attempt. Connect must come first: before that the TcpClient is null, so Send returns false, Read
 * returns null and CheckConnection returns false, because every call catches its exceptions.
 */
using System;
using System.Net.Sockets;

namespace SecureOnCloudClient
{
    public class CClientConnection
    {
        private CTCPClient tcpClient;
        bool bConnected;
        private CACommon.CNode oNode = new CACommon.CNode();

        public CClientConnection(String IP, int Port)
        {
            oNode.IP = IP;
            oNode.Port = Port;
            // The read timeout of 1000 is applied later as NetworkStream.ReadTimeout, in
            // milliseconds.
            tcpClient = new CTCPClient(IP, Port, 5000, 1000);
        }

        public bool Connect()
        {
            bConnected = tcpClient.BConnectToServer();
            return bConnected;
        }

        public bool CheckConnection()
        {
            return tcpClient.CheckConnection();
        }

        public bool Send(byte[] l_aData)
        {
            return tcpClient.BSendDataToServer(l_aData);
        }

        public byte[] Read()
        {
            return tcpClient.BRead();
        }

        public void Disconnect()
        {
            tcpClient.VDisConnectServer();
        }
    }

    public class CTCPClient
    {
        private string m_sAddress;
        private int m_nPort;
        private int m_nTimeout;
        private int m_nReadTimeout;

        private TcpClient m_oTCP = null;
        private NetworkStream m_oNetStrm = null;
        /// <summary>
        /// A single receive buffer reused by every BRead; each result is copied out of it, so a
        /// later read does not overwrite data already returned.
        /// </summary>
        private byte[] m_aResponse = new byte[4096];

        public CTCPClient(string l_sAddress, int l_nPort, int l_nTimeout, int l_nReadTimeout)
        {
            m_sAddress = l_sAddress;
            m_nPort = l_nPort;
            m_nTimeout = l_nTimeout;
            m_nReadTimeout = l_nReadTimeout;
        }

        public bool BConnectToServer()
        {
            try
            {
                // Closes any earlier connection before a new TcpClient replaces it.
                VDisConnectServer();
                m_oTCP = new TcpClient();
                // Linger on with zero seconds makes Close reset the connection at once and drop
                // unsent data.
                m_oTCP.LingerState = new LingerOption(true, 0);

                IAsyncResult ar = m_oTCP.BeginConnect(m_sAddress, m_nPort, null, null);
                System.Threading.WaitHandle wh = ar.AsyncWaitHandle;
                bool success;
                try
                {
                    // Waits at most 5 seconds. If the connect has not finished, the client is
                    // closed before EndConnect, and any exception that follows becomes false in
                    // the outer catch.
                    success = ar.AsyncWaitHandle.WaitOne(TimeSpan.FromSeconds(5), false);
                    if (!success)
                        m_oTCP.Close();
                    m_oTCP.EndConnect(ar);
                }
                finally
                {
                    // Runs even when EndConnect throws, so the wait handle is always released.
                    wh.Close();
                }

                // Here success means "not connected"; the return below inverts it, so true comes
                // back only when the TcpClient exists and reports Connected.
                success = m_oTCP == null || !m_oTCP.Connected == true;

                return success ? false : true;
            }
            catch (Exception oException)
            {
                return false;
            }
        }

        public bool BSendDataToServer(byte[] l_aData)
        {
            bool bReturn = true;
            try
            {
                // Writes the whole array in one call; any failure, including no connection yet,
                // gives false.
                m_oTCP.GetStream().Write(l_aData, 0, l_aData.Length);
            }
            catch (Exception oException)
            {
                bReturn = false;
            }
            return bReturn;
        }

        public byte[] BRead()
        {
            int Bytes = 0;
            byte[] l_aResponse = null;
            try
            {
                m_oNetStrm = m_oTCP.GetStream();
                m_oNetStrm.ReadTimeout = m_nReadTimeout;
                // One Read call takes at most 4096 bytes, so a longer message arrives over several
                // calls. A timeout or error gives null, and a zero-byte read (peer closed) also
                // leaves null.
                Bytes = m_oNetStrm.Read(m_aResponse, 0, 4096);

                if (Bytes > 0)
                {
                    l_aResponse = new byte[Bytes];
                    Buffer.BlockCopy(m_aResponse, 0, l_aResponse, 0, Bytes);
                }
            }
            catch (Exception oException)
            {
                l_aResponse = null;
            }
            return l_aResponse;
        }
        public bool CheckConnection()
        {
            try
            {
                m_oTCP.ReceiveTimeout = 0;
                // Poll reports readable when data is waiting or the peer has closed. Peeking one
                // byte tells the two apart without consuming data that BRead still needs.
                if (m_oTCP.Client.Poll(0, SelectMode.SelectRead))
                {
                    int bytesRead = 0;
                    byte[] checkConn = new byte[1];
                    bytesRead = m_oTCP.Client.Receive(checkConn, SocketFlags.Peek);
                    if (bytesRead == 0)
                    {
                        return false;
                    }
                }
                return true;
            }
            catch (Exception oException)
            {
                return false;
            }

        }
        /// <summary>
        /// Closes the stream and socket and ignores errors; it does nothing when no connection was
        /// ever made.
        /// </summary>
        public void VDisConnectServer()
        {
            try
            {
                //if the connection is live disconnect it.

                if (m_oNetStrm != null)
                {
                    m_oNetStrm.Close();
                    m_oNetStrm.Dispose();
                }

                if(m_oTCP != null)
                {
                    m_oTCP.Client.Close();
                    m_oTCP.Close();
                }
                    
            }
            catch (Exception oException)
            {

            }
        }

        /// <summary>
        /// When the object is collected, the finalizer closes the stream and client and swallows
        /// any exception.
        /// </summary>
        ~CTCPClient()
        {
            try
            {
                //if the connection is live disconnect it.

                if (m_oNetStrm != null)
                {
                    m_oNetStrm.Close();
                    m_oNetStrm.Dispose();
                }

                if (m_oTCP != null)
                    m_oTCP.Close();

            }
            catch (Exception oException)
            {

            }
        }
    }
}
