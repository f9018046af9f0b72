// SqlServerStandIn: a stand-in for SQL Server, which can't be had where DaldeTo is built and
// tested. It listens on 127.0.0.1, speaks TDS 7.4 to Microsoft.Data.SqlClient (no encryption) and
// runs every T-SQL batch it receives on a SQLite file through Microsoft.Data.Sqlite, translating
// the T-SQL that DaldeTo and LorveVio send. The data is real and stays in the file.
//
// Usage: dotnet SqlServerStandIn.dll <port> <sqlite-file>
//        (or the environment variables SQLSTANDIN_PORT and SQLSTANDIN_DB)
// It prints "listening" once the port accepts connections.
using System.Buffers.Binary;
using System.Net;
using System.Net.Sockets;
using System.Text;

namespace SqlServerStandIn
{
    internal static class Program
    {
        static int Main(string[] args)
        {
            string port = args.Length > 0 ? args[0] : Environment.GetEnvironmentVariable("SQLSTANDIN_PORT");
            string file = args.Length > 1 ? args[1] : Environment.GetEnvironmentVariable("SQLSTANDIN_DB");
            if (!int.TryParse(port, out int portNo) || string.IsNullOrEmpty(file))
            {
                Console.Error.WriteLine("usage: SqlServerStandIn <port> <sqlite-file>  (or SQLSTANDIN_PORT, SQLSTANDIN_DB)");
                return 2;
            }
            var engine = new Engine(file);
            var listener = new TcpListener(IPAddress.Loopback, portNo);
            listener.Start();
            Console.WriteLine("listening");
            Console.Out.Flush();
            while (true)
            {
                var client = listener.AcceptTcpClient();
                client.NoDelay = true;
                var thread = new Thread(() => new Session(client, engine).Run()) { IsBackground = true };
                thread.Start();
            }
        }
    }

    /// <summary>One client connection: reads TDS messages and answers them.</summary>
    internal sealed class Session
    {
        readonly TcpClient client;
        readonly NetworkStream stream;
        readonly Engine engine;
        int packetSize = 4096;

        public Session(TcpClient client, Engine engine)
        {
            this.client = client;
            stream = client.GetStream();
            this.engine = engine;
        }

        public void Run()
        {
            try
            {
                while (ReadMessage(out byte type, out byte status, out byte[] data))
                {
                    switch (type)
                    {
                        case 0x12: Send(PreloginResponse()); break;
                        case 0x10: Send(Login(data)); break;
                        case 0x01: Send(Batch(data)); break;
                        case 0x03: Send(Rpc(data)); break;
                        case 0x06:
                            {
                                var w = new TdsWriter();
                                w.Done(TdsWriter.DoneToken, TdsWriter.DoneAttn, 0, 0);
                                Send(w.ToArray());
                                break;
                            }
                        default:
                            {
                                var w = new TdsWriter();
                                w.Done(TdsWriter.DoneToken, 0, 0, 0);
                                Send(w.ToArray());
                                break;
                            }
                    }
                }
            }
            catch (IOException) { }
            catch (SocketException) { }
            catch (Exception ex) { Console.Error.WriteLine("session: " + ex); }
            finally { client.Close(); }
        }

        bool ReadExact(byte[] buf, int count)
        {
            int got = 0;
            while (got < count)
            {
                int n = stream.Read(buf, got, count - got);
                if (n <= 0) return false;
                got += n;
            }
            return true;
        }

        /// <summary>Reads packets up to end-of-message; status is the first packet's status.</summary>
        bool ReadMessage(out byte type, out byte status, out byte[] data)
        {
            type = 0; status = 0; data = null;
            var ms = new MemoryStream();
            var header = new byte[8];
            bool first = true;
            while (true)
            {
                if (!ReadExact(header, 8)) return false;
                int len = BinaryPrimitives.ReadUInt16BigEndian(header.AsSpan(2));
                var body = new byte[len - 8];
                if (!ReadExact(body, body.Length)) return false;
                if (first) { type = header[0]; status = header[1]; first = false; }
                ms.Write(body, 0, body.Length);
                if ((header[1] & 0x01) != 0) break;
            }
            data = ms.ToArray();
            return true;
        }

        void Send(byte[] data)
        {
            int max = packetSize - 8, offset = 0;
            byte id = 1;
            do
            {
                int n = Math.Min(max, data.Length - offset);
                var packet = new byte[n + 8];
                packet[0] = 0x04;
                packet[1] = (byte)(offset + n >= data.Length ? 0x01 : 0x00);
                BinaryPrimitives.WriteUInt16BigEndian(packet.AsSpan(2), (ushort)(n + 8));
                packet[6] = id++;
                Array.Copy(data, offset, packet, 8, n);
                stream.Write(packet, 0, packet.Length);
                offset += n;
            } while (offset < data.Length);
            stream.Flush();
        }

        static byte[] PreloginResponse()
        {
            // Options: VERSION, ENCRYPTION (not supported), INSTOPT, THREADID, MARS (off).
            var opts = new (byte token, byte[] value)[]
            {
                (0x00, new byte[] { 16, 0, 0x0F, 0xA0, 0, 0 }),
                (0x01, new byte[] { 0x02 }),
                (0x02, new byte[] { 0x00 }),
                (0x03, new byte[] { 0, 0, 0, 0 }),
                (0x04, new byte[] { 0x00 }),
            };
            var ms = new MemoryStream();
            int offset = opts.Length * 5 + 1;
            foreach (var (token, value) in opts)
            {
                ms.WriteByte(token);
                ms.WriteByte((byte)(offset >> 8)); ms.WriteByte((byte)offset);
                ms.WriteByte((byte)(value.Length >> 8)); ms.WriteByte((byte)value.Length);
                offset += value.Length;
            }
            ms.WriteByte(0xFF);
            foreach (var (_, value) in opts) ms.Write(value, 0, value.Length);
            return ms.ToArray();
        }

        /// <summary>
        /// Any login is accepted: the user name and password in the login record are never read,
        /// whereas SQL Server checks them and can refuse the connection.
        /// </summary>
        byte[] Login(byte[] d)
        {
            int requested = BinaryPrimitives.ReadInt32LittleEndian(d.AsSpan(8));
            int ib = BinaryPrimitives.ReadUInt16LittleEndian(d.AsSpan(68));
            int cch = BinaryPrimitives.ReadUInt16LittleEndian(d.AsSpan(70));
            // The requested database is reported back as the current one without checking that it
            // exists, unlike SQL Server, which refuses a login to an unknown database.
            string database = cch > 0 ? Encoding.Unicode.GetString(d, ib, cch * 2) : "master";
            var w = new TdsWriter();
            w.EnvChange(1, database, "master");
            w.EnvCollation();
            w.EnvChange(2, "us_english", "");
            w.LoginAck();
            if (requested >= 512 && requested <= 32767) packetSize = requested;
            w.EnvChange(4, packetSize.ToString(), "4096");
            w.Done(TdsWriter.DoneToken, 0, 0, 0);
            return w.ToArray();
        }

        static int SkipAllHeaders(byte[] d) => BinaryPrimitives.ReadInt32LittleEndian(d);

        byte[] Batch(byte[] d)
        {
            int p = SkipAllHeaders(d);
            string sql = Encoding.Unicode.GetString(d, p, d.Length - p);
            return engine.Execute(sql, null, false);
        }

        byte[] Rpc(byte[] d)
        {
            int p = SkipAllHeaders(d);
            int nameLen = BinaryPrimitives.ReadUInt16LittleEndian(d.AsSpan(p)); p += 2;
            string proc;
            if (nameLen == 0xFFFF) { proc = BinaryPrimitives.ReadUInt16LittleEndian(d.AsSpan(p)) == 10 ? "sp_executesql" : "proc"; p += 2; }
            else { proc = Encoding.Unicode.GetString(d, p, nameLen * 2); p += nameLen * 2; }
            p += 2; // option flags
            var values = new List<(string name, object value)>();
            try
            {
                while (p < d.Length && d[p] != 0xFF && d[p] != 0xFE)
                {
                    int nl = d[p++];
                    string name = Encoding.Unicode.GetString(d, p, nl * 2); p += nl * 2;
                    bool byDefault = (d[p++] & 0x02) != 0; // a null Value is sent as "use the default"
                    var value = TdsReader.ReadValue(d, ref p);
                    values.Add((name, byDefault && value == null ? Engine.NotSupplied : value));
                }
            }
            catch (NotSupportedException ex) { return Engine.ErrorResponse(ex.Message, true); }
            if (!proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase) || values.Count == 0)
                return Engine.ErrorResponse("Only sp_executesql is supported by the stand-in, not " + proc, true);
            var parameters = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);
            // Parameters are taken from index 2 onward, so the declaration list passed as
            // sp_executesql's second argument is ignored here, while SQL Server parses it and
            // checks each passed parameter against it.
            for (int i = 2; i < values.Count; i++) parameters[values[i].name] = values[i].value;
            return engine.Execute(values[0].value as string ?? "", parameters, true);
        }
    }
}
