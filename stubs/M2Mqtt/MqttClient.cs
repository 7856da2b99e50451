// Stand-in for the M2Mqtt library (namespace uPLibrary.Networking.M2Mqtt), written for this
// program: only the members CyriNix calls. A minimal MQTT 3.1.1 client over TcpClient:
// CONNECT (clean session, keep-alive with PINGREQ), SUBSCRIBE, receive PUBLISH (QoS 0; QoS 1 is
// acknowledged with PUBACK), DISCONNECT. No TLS, no publishing, no QoS 2.
// brokerHostName is "host" (port 1883) or "host:port".
using System;
using System.IO;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using uPLibrary.Networking.M2Mqtt.Messages;

namespace uPLibrary.Networking.M2Mqtt
{
    public delegate void MqttMsgPublishEventHandler(object sender, MqttMsgPublishEventArgs e);

    public class MqttClient
    {
        const int KeepAliveSeconds = 60;
        readonly string host;
        readonly int port = 1883;
        readonly object writeLock = new object();
        TcpClient tcp;
        NetworkStream stream;
        Timer pingTimer;
        ushort packetId;
        volatile bool connected;

        public event MqttMsgPublishEventHandler MqttMsgPublishReceived;

        public MqttClient(string brokerHostName)
        {
            host = brokerHostName;
            int colon = brokerHostName.LastIndexOf(':');
            if (colon > 0 && brokerHostName.IndexOf(':') == colon)
            {
                host = brokerHostName.Substring(0, colon);
                port = int.Parse(brokerHostName.Substring(colon + 1));
            }
        }

        public bool IsConnected { get { return connected; } }

        // Blocks until CONNACK; returns its return code (0 = accepted). Throws if the broker can't be reached.
        public byte Connect(string clientId, string username, string password)
        {
            Close();
            tcp = new TcpClient();
            tcp.Connect(host, port);
            tcp.ReceiveTimeout = 10000;              // for the CONNACK only
            stream = tcp.GetStream();

            var body = new MemoryStream();
            WriteString(body, "MQTT");
            body.WriteByte(4);                       // protocol level 3.1.1
            byte flags = 0x02;                       // clean session
            if (!string.IsNullOrEmpty(username)) flags |= 0x80;
            if (!string.IsNullOrEmpty(username) && !string.IsNullOrEmpty(password)) flags |= 0x40;
            body.WriteByte(flags);
            body.WriteByte(KeepAliveSeconds >> 8);
            body.WriteByte(KeepAliveSeconds & 0xFF);
            WriteString(body, clientId ?? "");
            if ((flags & 0x80) != 0) WriteString(body, username);
            if ((flags & 0x40) != 0) WriteString(body, password);
            Send(0x10, body.ToArray());

            byte type;
            byte[] ack = ReadPacket(out type);
            if ((type >> 4) != 2 || ack.Length < 2) { Close(); throw new IOException("MQTT: no CONNACK from broker"); }
            byte code = ack[1];
            if (code != 0) { Close(); return code; }

            tcp.ReceiveTimeout = 0;
            connected = true;
            var reader = new Thread(ReceiveLoop) { IsBackground = true, Name = "MqttClient receive" };
            reader.Start();
            pingTimer = new Timer(_ => { try { Send(0xC0, new byte[0]); } catch { Close(); } },
                null, KeepAliveSeconds * 500, KeepAliveSeconds * 500);
            return code;
        }

        // Sends SUBSCRIBE and returns its packet id; the SUBACK is read (and ignored) by the receive thread.
        public ushort Subscribe(string[] topics, byte[] qosLevels)
        {
            ushort id = ++packetId == 0 ? ++packetId : packetId;
            var body = new MemoryStream();
            body.WriteByte((byte)(id >> 8));
            body.WriteByte((byte)(id & 0xFF));
            for (int i = 0; i < topics.Length; i++)
            {
                WriteString(body, topics[i]);
                body.WriteByte(qosLevels[i]);
            }
            Send(0x82, body.ToArray());
            return id;
        }

        public void Disconnect()
        {
            if (connected)
            {
                try { Send(0xE0, new byte[0]); } catch { }
            }
            Close();
        }

        void Close()
        {
            connected = false;
            if (pingTimer != null) { pingTimer.Dispose(); pingTimer = null; }
            if (tcp != null) { tcp.Close(); tcp = null; }
        }

        void ReceiveLoop()
        {
            NetworkStream s = stream;
            try
            {
                while (true)
                {
                    byte type;
                    byte[] body = ReadPacket(s, out type);
                    if ((type >> 4) != 3) continue;      // only PUBLISH matters; SUBACK, PINGRESP are ignored
                    int qos = (type >> 1) & 3;
                    int topicLength = (body[0] << 8) | body[1];
                    string topic = Encoding.UTF8.GetString(body, 2, topicLength);
                    int pos = 2 + topicLength;
                    if (qos > 0)
                    {
                        if (qos == 1) Send(0x40, new[] { body[pos], body[pos + 1] });   // PUBACK
                        pos += 2;
                    }
                    byte[] payload = new byte[body.Length - pos];
                    Array.Copy(body, pos, payload, 0, payload.Length);
                    var handler = MqttMsgPublishReceived;
                    try { if (handler != null) handler(this, new MqttMsgPublishEventArgs(topic, payload)); }
                    catch { }   // a failing handler must not drop the connection
                }
            }
            catch
            {
                if (s == stream) connected = false;  // the connection dropped; IsConnected lets the caller reconnect
            }
        }

        void Send(byte header, byte[] body)
        {
            var packet = new MemoryStream();
            packet.WriteByte(header);
            int length = body.Length;
            do   // remaining length: 7 bits a byte, high bit set while more follow
            {
                byte b = (byte)(length % 128);
                length /= 128;
                if (length > 0) b |= 0x80;
                packet.WriteByte(b);
            } while (length > 0);
            packet.Write(body, 0, body.Length);
            lock (writeLock)
            {
                stream.Write(packet.ToArray(), 0, (int)packet.Length);
            }
        }

        byte[] ReadPacket(out byte type) { return ReadPacket(stream, out type); }

        static byte[] ReadPacket(Stream s, out byte type)
        {
            type = ReadByte(s);
            int length = 0, multiplier = 1;
            byte b;
            do
            {
                b = ReadByte(s);
                length += (b & 0x7F) * multiplier;
                multiplier *= 128;
            } while ((b & 0x80) != 0);
            byte[] body = new byte[length];
            int read = 0;
            while (read < length)
            {
                int n = s.Read(body, read, length - read);
                if (n <= 0) throw new IOException("MQTT: connection closed");
                read += n;
            }
            return body;
        }

        static byte ReadByte(Stream s)
        {
            int b = s.ReadByte();
            if (b < 0) throw new IOException("MQTT: connection closed");
            return (byte)b;
        }

        static void WriteString(Stream s, string text)
        {
            byte[] bytes = Encoding.UTF8.GetBytes(text);
            s.WriteByte((byte)(bytes.Length >> 8));
            s.WriteByte((byte)(bytes.Length & 0xFF));
            s.Write(bytes, 0, bytes.Length);
        }
    }
}

namespace uPLibrary.Networking.M2Mqtt.Messages
{
    public class MqttMsgPublishEventArgs : EventArgs
    {
        public MqttMsgPublishEventArgs(string topic, byte[] message)
        {
            Topic = topic;
            Message = message;
        }

        public string Topic { get; private set; }
        public byte[] Message { get; private set; }
    }
}
