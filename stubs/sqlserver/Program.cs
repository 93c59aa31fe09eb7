// Stands for Microsoft SQL Server: a small TDS server on 127.0.0.1 (port SC_TDS_PORT, 1433 by default) that opens a
// MariaDB connection per login (127.0.0.1:3307, through MySqlConnector) and hands it each statement and procedure call.
using System.Data;
using System.Data.Common;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Text.RegularExpressions;
using MySqlConnector;
using SqlServerStandIn;

// Accepts TDS connections on the loopback address, each served on a background thread of its own,
// with no SQL engine of its own. A Session reads each message, logs in by opening a MariaDB
// connection with the client's user, password and database, and hands batches and RPCs to that
// connection. T-SQL goes through only a few regex rewrites. Statements that SQL Server would run
// but MariaDB does not accept come back as errors with MariaDB's error numbers, whereas SQL Server
// reports its own.
int port = int.Parse(Environment.GetEnvironmentVariable("SC_TDS_PORT") ?? "1433");
var listener = new TcpListener(IPAddress.Loopback, port);
listener.Start();
Console.WriteLine($"SQL Server stand-in listening on 127.0.0.1:{port}");
while (true)
{
    var client = listener.AcceptTcpClient();
    new Thread(new Session(client).Run) { IsBackground = true }.Start();
}

namespace SqlServerStandIn
{
    record Param(string Name, bool Output, TdsType Type, object Value);

    /// <summary>One client connection: PRELOGIN, LOGIN7, then SQL batches and RPCs until the client leaves.</summary>
    sealed class Session(TcpClient client)
    {
        const string MariaDb = "Server=127.0.0.1;Port=3307;GuidFormat=Char36;Pooling=false";
        readonly NetworkStream net = client.GetStream();
        MySqlConnection db;

        public void Run()
        {
            try
            {
                for (byte[] msg; (msg = Receive(out byte type)) != null;)
                {
                    var w = new TdsReply(net);
                    bool keep = true;
                    switch (type)
                    {
                        case 0x12: PreLogin(w); break;
                        case 0x10: keep = Login(w, msg); break;
                        case 0x01: // SQL batch: ALL_HEADERS, then the text
                            Guard(w, TdsReply.Done, () =>
                            {
                                int h = BitConverter.ToInt32(msg);
                                Execute(w, Encoding.Unicode.GetString(msg, h, msg.Length - h), [], TdsReply.Done);
                                w.DoneToken(TdsReply.Done, 0);
                            });
                            break;
                        case 0x03: Rpc(w, msg); break;
                        // An attention signal is only acknowledged with a DONE. Each request here
                        // runs to its end before the next message is read, so nothing is
                        // cancelled, unlike SQL Server, which stops the running batch.
                        case 0x06: w.DoneToken(TdsReply.Done, TdsReply.Attention); break;
                        default:
                            w.ErrorToken(50000, 16, $"Request type 0x{type:X2} is not supported by the SQL Server stand-in.");
                            w.DoneToken(TdsReply.Done, TdsReply.Error);
                            break;
                    }
                    w.Send(true);
                    if (!keep) return;
                }
            }
            catch (IOException) { } // the client has gone
            catch (Exception e) { Console.Error.WriteLine(e); }
            finally
            {
                db?.Dispose();
                client.Dispose();
            }
        }

        /// <summary>Reads one message (its packets up to the one marked end of message); null when the client has gone.</summary>
        byte[] Receive(out byte type)
        {
            var ms = new MemoryStream();
            var head = new byte[8];
            do
            {
                if (net.ReadAtLeast(head, 8, false) < 8) { type = 0; return null; }
                var body = new byte[(head[2] << 8 | head[3]) - 8];
                net.ReadExactly(body);
                ms.Write(body);
            } while ((head[1] & 1) == 0);
            type = head[0];
            return ms.ToArray();
        }

        static void PreLogin(TdsReply w)
        {
            // options VERSION, ENCRYPTION (not supported), INSTOPT, THREADID, MARS (off), each: token, offset, length
            w.Write(new byte[] { 0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 0, 4, 0, 34, 0, 1, 0xFF,
                16, 0, 0x03, 0xE8, 0, 0, 2, 0, 0 });
        }

        bool Login(TdsReply w, byte[] m)
        {
            string Field(int at, bool password = false)
            {
                int off = BitConverter.ToUInt16(m, at), len = BitConverter.ToUInt16(m, at + 2) * 2;
                byte[] b = m[off..(off + len)];
                if (password)
                    for (int i = 0; i < b.Length; i++) { int x = b[i] ^ 0xA5; b[i] = (byte)(x << 4 | x >> 4); }
                return Encoding.Unicode.GetString(b);
            }
            string user = Field(40), database = Field(68);
            try
            {
                db = new MySqlConnection(new MySqlConnectionStringBuilder(MariaDb)
                { UserID = user, Password = Field(44, true), Database = database.ToLowerInvariant() }.ConnectionString);
                db.Open();
            }
            catch (MySqlException e)
            {
                w.ErrorToken(18456, 14, $"Login failed for user '{user}'. {e.Message}");
                w.DoneToken(TdsReply.Done, TdsReply.Error);
                return false;
            }
            w.EnvChange(1, database, "master");
            w.Write((byte)0xE3); w.Write((ushort)8); w.Write((byte)7); w.Write((byte)5); w.Write(TdsType.Collation); w.Write((byte)0);
            const string name = "Microsoft SQL Server";
            w.Write((byte)0xAD); w.Write((ushort)(10 + name.Length * 2));
            w.Write(new byte[] { 1, 0x74, 0, 0, 4 }); // interface, TDS 7.4
            w.BVarChar(name);
            w.Write(new byte[] { 16, 0, 0x03, 0xE8 });
            w.EnvChange(4, TdsReply.PacketSize.ToString(), TdsReply.PacketSize.ToString());
            w.DoneToken(TdsReply.Done, 0);
            return true;
        }

        /// <summary>RPC: sp_executesql (text with parameters) or a stored procedure by name.</summary>
        void Rpc(TdsReply w, byte[] m)
        {
            Guard(w, TdsReply.DoneProc, () =>
            {
                var r = new TdsReader(m, BitConverter.ToInt32(m));
                int n = r.U16();
                // Only the procedure id of sp_executesql is recognized. Other ids, which SQL
                // Server maps to its own system procedures, are passed on under a placeholder name
                // instead.
                string name = n == 0xFFFF ? (r.U16() == 10 ? "sp_executesql" : "unknown procedure id") : r.Str(n);
                r.U16(); // option flags
                var ps = new List<Param>();
                while (r.More)
                {
                    string pn = r.BVarChar();
                    bool output = (r.U8() & 1) != 0;
                    var t = TdsType.Read(r);
                    ps.Add(new(pn, output, t, t.ReadValue(r)));
                }
                if (name.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase))
                    Execute(w, (string)ps[0].Value, ps.Skip(2), TdsReply.DoneInProc);
                else
                    Call(w, name, ps);
                w.DoneToken(TdsReply.DoneProc, 0);
            });
        }

        /// <summary>Runs an action; an error (from the database or the request) becomes an ERROR token and a DONE marked as error.</summary>
        static void Guard(TdsReply w, byte done, Action action)
        {
            try { action(); }
            catch (Exception e) when (e is not IOException)
            {
                w.ErrorToken(e is MySqlException me ? me.Number : 50000, 16, e.Message);
                w.DoneToken(done, TdsReply.Error);
            }
        }

        void Execute(TdsReply w, string sql, IEnumerable<Param> ps, byte done)
        {
            using var cmd = new MySqlCommand(Rewrite(sql), db);
            foreach (var p in ps) cmd.Parameters.AddWithValue(p.Name, p.Value ?? DBNull.Value);
            using var rd = cmd.ExecuteReader();
            SendResults(w, rd, done);
        }

        /// <summary>Calls a MariaDB procedure: T-SQL @X is p_X; p_RETURN_VALUE is the return status; OUT values go back.</summary>
        void Call(TdsReply w, string name, List<Param> ps)
        {
            static string Key(string n) => Regex.Replace(n, "^@?(p_)?", "", RegexOptions.IgnoreCase);
            using var cmd = new MySqlCommand(Rewrite(name).Trim('[', ']'), db) { CommandType = CommandType.StoredProcedure };
            MySqlCommandBuilder.DeriveParameters(cmd); // the parameters as MariaDB lists them (mysql.proc, information_schema)
            var byKey = cmd.Parameters.Cast<MySqlParameter>().ToDictionary(p => Key(p.ParameterName), StringComparer.OrdinalIgnoreCase);
            // Unlike SQL Server, which gives an omitted parameter its declared default, an omitted
            // parameter here is always NULL, whatever default the procedure declares.
            foreach (var (key, p) in byKey) // parameters not sent are NULL
                p.Value = ps.Find(x => Key(x.Name).Equals(key, StringComparison.OrdinalIgnoreCase))?.Value ?? DBNull.Value;
            using (var rd = cmd.ExecuteReader()) SendResults(w, rd, TdsReply.DoneInProc);
            w.Write((byte)0x79); // RETURNSTATUS
            w.Write(byKey.TryGetValue("RETURN_VALUE", out var rv) && rv.Value is not DBNull and not null ? Convert.ToInt32(rv.Value) : 0);
            for (int i = 0; i < ps.Count; i++)
                if (ps[i].Output)
                    w.ReturnValue(i, ps[i].Name, ps[i].Type.Writable, byKey.TryGetValue(Key(ps[i].Name), out var mp) ? mp.Value : null);
        }

        /// <summary>Sends each result set, and DONE tokens with the rows the statements changed (-1 means none ran).</summary>
        static void SendResults(TdsReply w, MySqlDataReader rd, byte done)
        {
            int counted = -1;
            void Count()
            {
                if (rd.RecordsAffected == counted) return;
                w.DoneToken(done, TdsReply.More | TdsReply.Count, 0, rd.RecordsAffected - Math.Max(counted, 0));
                counted = rd.RecordsAffected;
            }
            do
            {
                Count();
                if (rd.FieldCount == 0) continue;
                var cols = rd.GetColumnSchema();
                var types = cols.Select(ColumnType).ToArray();
                w.Columns(types, cols.Select(c => c.ColumnName).ToArray());
                var values = new object[types.Length];
                long rows = 0;
                for (; rd.Read(); rows++)
                {
                    rd.GetValues(values);
                    w.Row(types, values);
                }
                w.DoneToken(done, TdsReply.More | TdsReply.Count, 0xC1, rows);
            } while (rd.NextResult());
            Count();
        }

        /// <summary>The SQL Server type a MariaDB column is sent as (CHAR(36) is a uniqueidentifier, TINYINT(1) a bit).</summary>
        static TdsType ColumnType(DbColumn c)
        {
            int size = c.ColumnSize ?? 0;
            return ((MySqlDbColumn)c).ProviderType switch
            {
                MySqlDbType.Guid => new(TdsType.Guid, 16),
                MySqlDbType.Bool => new(TdsType.BitN, 1),
                MySqlDbType.UByte => new(TdsType.IntN, 1),
                MySqlDbType.Byte or MySqlDbType.Int16 => new(TdsType.IntN, 2),
                MySqlDbType.UInt16 or MySqlDbType.Int24 or MySqlDbType.UInt24 or MySqlDbType.Int32 or MySqlDbType.Year => new(TdsType.IntN, 4),
                MySqlDbType.UInt32 or MySqlDbType.Int64 or MySqlDbType.UInt64 or MySqlDbType.Bit => new(TdsType.IntN, 8),
                MySqlDbType.Decimal or MySqlDbType.NewDecimal => new(TdsType.DecimalN, 17, 38, (byte)(c.NumericScale ?? 0)),
                MySqlDbType.Float => new(TdsType.FltN, 4),
                MySqlDbType.Double => new(TdsType.FltN, 8),
                MySqlDbType.DateTime or MySqlDbType.Date or MySqlDbType.Timestamp or MySqlDbType.Newdate => new(TdsType.DateTimeN, 8),
                MySqlDbType.TinyBlob or MySqlDbType.Blob or MySqlDbType.MediumBlob or MySqlDbType.LongBlob or MySqlDbType.Binary
                    or MySqlDbType.VarBinary or MySqlDbType.Geometry => new(TdsType.BigVarBin, size is > 0 and <= 8000 ? size : 0xFFFF),
                _ => new(TdsType.NVarChar, size is > 0 and <= 4000 ? size * 2 : 0xFFFF),
            };
        }

        const RegexOptions I = RegexOptions.IgnoreCase;
        static readonly (Regex, string)[] Rewrites =
        {
            (new(@"(\[dbo\]|\bdbo)\.", I), ""),
            (new(@"\bSET\s+NOCOUNT\s+(ON|OFF)\s*;?", I), ""),
            (new(@"\bISNULL\s*\(", I), "IFNULL("),
            (new(@"\bGETDATE\s*\(\s*\)", I), "NOW()"),
            (new(@"\bNEWID\s*\(\s*\)", I), "UUID()"),
            (new(@"\bSCOPE_IDENTITY\s*\(\s*\)", I), "LAST_INSERT_ID()"),
        };
        static readonly Regex Top = new(@"\bSELECT\s+(DISTINCT\s+)?TOP\s*\(?\s*(\d+|@\w+)\s*\)?", I);

        /// <summary>Rewrites the T-SQL that MariaDB (sql_mode=MSSQL) does not take; SELECT TOP n becomes LIMIT n.</summary>
        static string Rewrite(string sql)
        {
            foreach (var (re, to) in Rewrites) sql = re.Replace(sql, to);
            return string.Join(";", sql.Split(';').Select(s => Top.Match(s) is { Success: true } m
                ? Top.Replace(s, "SELECT $1", 1).TrimEnd() + " LIMIT " + m.Groups[2].Value : s));
        }
    }
}
