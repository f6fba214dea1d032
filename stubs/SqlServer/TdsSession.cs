// Stand-in for Microsoft SQL Server: one client connection speaking TDS 7.4 (as System.Data.SqlClient
// does), handed on to one MariaDB session. PRELOGIN (no encryption), LOGIN7 with a SQL login (the
// login's user, password and database are MariaDB's), SQL batches, RPC sp_executesql, RPC by procedure
// name (CALL with the parameters in declared order, output parameters), transactions, attention.
using System.Net.Sockets;
using System.Text;
using MySqlConnector;

namespace SqlServerStandIn;

/// <summary>
/// Serves one TDS client connection: Run reads each request message, dispatches it by packet type
/// and answers with tokens that run as statements on a single MariaDB connection. That connection
/// is opened by DoLogin, so a login must come before any batch, RPC or transaction request.
/// Response collects the reply's tokens and sends them as packets of the negotiated size. It holds
/// back each DONE until the next token or the end of the message, so only the last DONE goes out
/// without DONE_MORE. The transaction field keeps the descriptor that BEGIN reports in an
/// ENVCHANGE, and that COMMIT and ROLLBACK report back as the old value.
/// </summary>
public sealed class TdsSession(TcpClient client, ushort spid, int mariaDbPort)
{
    // packet types
    const byte SqlBatch = 0x01, Rpc = 0x03, Reply = 0x04, Attention = 0x06, TransactionManager = 0x0E, Login7 = 0x10, PreLogin = 0x12;
    // tokens
    const byte TokReturnStatus = 0x79, TokColMetadata = 0x81, TokError = 0xAA, TokLoginAck = 0xAD, TokReturnValue = 0xAC,
        TokRow = 0xD1, TokEnvChange = 0xE3, TokDone = 0xFD, TokDoneProc = 0xFE, TokDoneInProc = 0xFF;
    // DONE status bits
    const ushort DoneMore = 0x01, DoneError = 0x02, DoneCount = 0x10, DoneAttn = 0x20;
    const ushort CurCmdSelect = 0xC1, CurCmdDml = 0xC3;

    readonly NetworkStream net = client.GetStream();
    ushort Spid => spid;
    int packetSize = 4096;
    MySqlConnection db;
    string user = "";
    long transaction;   // the descriptor of the open transaction, 0 when none
    long transactionCount;

    public void Run()
    {
        try
        {
            while (ReadMessage() is var (type, status, payload))
            {
                if ((status & 0x08) != 0 && (status & 0x10) == 0 && transaction != 0) // reset connection
                {
                    RunSql("ROLLBACK");
                    transaction = 0;
                }
                var reply = new Response(this);
                switch (type)
                {
                    case PreLogin: WritePreLogin(reply); break;
                    case Login7: DoLogin(payload, reply); break;
                    case SqlBatch: DoBatch(payload, reply); break;
                    case Rpc: DoRpc(payload, reply); break;
                    case TransactionManager: DoTransaction(payload, reply); break;
                    // An attention message is read only after the previous request has been fully
                    // answered, so here it cancels nothing and only gets a DONE with DONE_ATTN,
                    // unlike SQL Server, which stops the request still running.
                    case Attention: reply.Done(TokDone, DoneAttn, 0, 0); break;
                    default: throw new InvalidDataException($"TDS packet type 0x{type:X2} is not supported.");
                }
                reply.Finish();
            }
        }
        catch (Exception ex) when (ex is IOException or SocketException or EndOfStreamException) { }
        catch (Exception ex) { Console.Error.WriteLine($"spid {spid}: {ex}"); }
        finally
        {
            db?.Dispose();
            client.Dispose();
        }
    }

    // ------------------------------------------------------------------ packets

    (byte Type, byte Status, byte[] Payload)? ReadMessage()
    {
        var payload = new MemoryStream();
        var header = new byte[8];
        byte type = 0, status = 0;
        for (bool first = true; ; first = false)
        {
            if (!ReadFully(header)) return null;
            if (first) { type = header[0]; status = header[1]; }
            var body = new byte[(header[2] << 8 | header[3]) - 8];
            if (!ReadFully(body)) return null;
            payload.Write(body);
            if ((header[1] & 0x01) != 0) return (type, status, payload.ToArray());
        }
    }

    bool ReadFully(byte[] buffer)
    {
        for (int read = 0, n; read < buffer.Length; read += n)
            if ((n = net.Read(buffer, read, buffer.Length - read)) == 0) return false;
        return true;
    }

    /// <summary>One reply message: tokens, sent in packets of the negotiated size as they fill up.</summary>
    sealed class Response
    {
        readonly TdsSession session;
        public readonly MemoryStream Buffer = new();
        public readonly BinaryWriter W;
        byte packetId = 1;
        (byte Token, ushort Status, ushort CurCmd, long Count)? pendingDone;

        public Response(TdsSession session) { this.session = session; W = new BinaryWriter(Buffer, Encoding.Unicode); }

        /// <summary>Starts a token; a DONE written before it gets DONE_MORE.</summary>
        public BinaryWriter Token(byte token)
        {
            FlushDone(true);
            W.Write(token);
            return W;
        }

        /// <summary>A DONE, DONEPROC or DONEINPROC; the last one of the message is sent without DONE_MORE.</summary>
        public void Done(byte token, ushort status, ushort curCmd, long count)
        {
            FlushDone(true);
            pendingDone = (token, status, curCmd, count);
        }

        void FlushDone(bool more)
        {
            if (pendingDone is not var (token, status, curCmd, count)) return;
            pendingDone = null;
            W.Write(token);
            W.Write((ushort)(more ? status | DoneMore : status));
            W.Write(curCmd);
            W.Write(count);
        }

        public void SendFullPackets()
        {
            int size = session.packetSize - 8;
            if (Buffer.Length < size) return;
            byte[] data = Buffer.ToArray();
            int sent = 0;
            for (; data.Length - sent >= size; sent += size) Send(data, sent, size, false);
            Buffer.SetLength(0);
            Buffer.Write(data, sent, data.Length - sent);
        }

        public void Finish()
        {
            if (pendingDone == null && Buffer.Length == 0) pendingDone = (TokDone, 0, 0, 0); // an empty batch
            FlushDone(false);
            SendFullPackets();
            Send(Buffer.ToArray(), 0, (int)Buffer.Length, true);
        }

        void Send(byte[] data, int offset, int count, bool last)
        {
            var packet = new byte[count + 8];
            packet[0] = Reply;
            packet[1] = (byte)(last ? 0x01 : 0x00);
            packet[2] = (byte)(packet.Length >> 8); packet[3] = (byte)packet.Length;
            packet[4] = (byte)(session.Spid >> 8); packet[5] = (byte)session.Spid;
            packet[6] = packetId++;
            Array.Copy(data, offset, packet, 8, count);
            session.net.Write(packet);
        }
    }

    static void WriteBVarChar(BinaryWriter w, string s)
    {
        if (s.Length > 255) s = s[..255];
        w.Write((byte)s.Length);
        w.Write(Encoding.Unicode.GetBytes(s));
    }

    static void WriteUsVarChar(BinaryWriter w, string s)
    {
        if (s.Length > 4000) s = s[..4000];
        w.Write((ushort)s.Length);
        w.Write(Encoding.Unicode.GetBytes(s));
    }

    /// <summary>ENVCHANGE with B_VARBYTE or B_VARCHAR values.</summary>
    static void EnvChange(Response r, byte type, byte[] newValue, byte[] oldValue, bool chars)
    {
        var w = r.Token(TokEnvChange);
        w.Write((ushort)(3 + newValue.Length + oldValue.Length));
        w.Write(type);
        w.Write((byte)(chars ? newValue.Length / 2 : newValue.Length)); w.Write(newValue);
        w.Write((byte)(chars ? oldValue.Length / 2 : oldValue.Length)); w.Write(oldValue);
    }

    static void EnvChange(Response r, byte type, string newValue, string oldValue) =>
        EnvChange(r, type, Encoding.Unicode.GetBytes(newValue), Encoding.Unicode.GetBytes(oldValue), true);

    void WriteError(Response r, int number, byte @class, string message, string proc = "")
    {
        var body = new MemoryStream();
        var b = new BinaryWriter(body, Encoding.Unicode);
        b.Write(number); b.Write((byte)1); b.Write(@class);
        WriteUsVarChar(b, message);
        WriteBVarChar(b, "SqlServerStandIn");
        WriteBVarChar(b, proc);
        // The line number is always 1 here, whereas SQL Server reports the line of the batch or
        // procedure where the error arose.
        b.Write(1);
        var w = r.Token(TokError);
        w.Write((ushort)body.Length);
        w.Write(body.ToArray());
        Console.Error.WriteLine($"spid {spid}: error {number}: {message}");
    }

    // ------------------------------------------------------------------ login

    void WritePreLogin(Response r)
    {
        // options VERSION, ENCRYPTION (2 = not supported), INSTOPT, THREADID, MARS, then the terminator
        byte[] data = { 16, 0, 0x0F, 0xA0, 0, 0, 2, 0, 0 };
        (byte Option, int Offset, int Length)[] options = { (0, 0, 6), (1, 6, 1), (2, 7, 1), (3, 8, 0), (4, 8, 1) };
        int headerLength = options.Length * 5 + 1;
        foreach (var (option, offset, length) in options)
        {
            r.W.Write(option);
            r.W.Write((byte)((headerLength + offset) >> 8)); r.W.Write((byte)(headerLength + offset));
            r.W.Write((byte)(length >> 8)); r.W.Write((byte)length);
        }
        r.W.Write((byte)0xFF);
        r.W.Write(data);
    }

    void DoLogin(byte[] p, Response r)
    {
        string Field(int at, bool password = false)
        {
            int offset = BitConverter.ToUInt16(p, at), length = BitConverter.ToUInt16(p, at + 2) * 2;
            var bytes = p.AsSpan(offset, length).ToArray();
            if (password)
                for (int i = 0; i < bytes.Length; i++) { int x = bytes[i] ^ 0xA5; bytes[i] = (byte)((x << 4 | x >> 4) & 0xFF); }
            return Encoding.Unicode.GetString(bytes);
        }
        int requested = BitConverter.ToInt32(p, 8);
        packetSize = requested is >= 512 and <= 32767 ? requested : 4096;
        user = Field(40);
        string database = Field(68);
        if ((p[25] & 0x80) != 0)
        {
            WriteError(r, 18452, 14, "Login failed. Integrated Security is not supported here; use a SQL login (User ID and Password).");
            r.Done(TokDone, DoneError, 0, 0);
            return;
        }
        try
        {
            db = new MySqlConnection(new MySqlConnectionStringBuilder
            {
                Server = "127.0.0.1", Port = (uint)mariaDbPort, UserID = user, Password = Field(44, true), Database = database,
                AllowUserVariables = true, ConvertZeroDateTime = true, SslMode = MySqlSslMode.None, CharacterSet = "utf8mb4",
                GuidFormat = MySqlGuidFormat.None, Pooling = false, DefaultCommandTimeout = 0, UseAffectedRows = false,
            }.ConnectionString);
            db.Open();
        }
        catch (MySqlException ex)
        {
            db = null;
            if (ex.ErrorCode == MySqlErrorCode.UnknownDatabase)
                WriteError(r, 4060, 11, $"Cannot open database \"{database}\" requested by the login. The login failed.");
            else
                WriteError(r, 18456, 14, $"Login failed for user '{user}'. {ex.Message}");
            r.Done(TokDone, DoneError, 0, 0);
            return;
        }
        if (database != "") EnvChange(r, 1, database, "master");
        EnvChange(r, 7, TdsType.Collation, Array.Empty<byte>(), false);
        EnvChange(r, 2, "us_english", "");
        var ack = new MemoryStream();
        var a = new BinaryWriter(ack, Encoding.Unicode);
        a.Write((byte)1);
        a.Write(new byte[] { 0x74, 0x00, 0x00, 0x04 });
        WriteBVarChar(a, "SQL Server stand-in (MariaDB)");
        a.Write(new byte[] { 16, 0, 0x0F, 0xA0 });
        var w = r.Token(TokLoginAck);
        w.Write((ushort)ack.Length);
        w.Write(ack.ToArray());
        EnvChange(r, 4, packetSize.ToString(), "4096");
        r.Done(TokDone, 0, 0, 0);
    }

    // ------------------------------------------------------------------ requests

    static BinaryReader AfterAllHeaders(byte[] payload)
    {
        var reader = new BinaryReader(new MemoryStream(payload), Encoding.Unicode);
        reader.BaseStream.Position = reader.ReadUInt32();
        return reader;
    }

    void DoBatch(byte[] payload, Response r)
    {
        var reader = AfterAllHeaders(payload);
        string text = Encoding.Unicode.GetString(payload, (int)reader.BaseStream.Position, payload.Length - (int)reader.BaseStream.Position);
        try
        {
            Execute(TSql.Translate(text, ProcParams), new List<MySqlParameter>(), r, TokDone);
        }
        catch (Exception ex) when (ex is not IOException and not SocketException)
        {
            Error(r, ex);
            r.Done(TokDone, DoneError, 0, 0);
        }
    }

    void DoRpc(byte[] payload, Response r)
    {
        var reader = AfterAllHeaders(payload);
        while (reader.BaseStream.Position < payload.Length)
        {
            int nameLength = reader.ReadUInt16();
            string name = nameLength == 0xFFFF ? "#" + reader.ReadUInt16() : Encoding.Unicode.GetString(reader.ReadBytes(nameLength * 2));
            reader.ReadUInt16(); // option flags
            var ps = new List<(string Name, byte Status, TdsType Type, object Value)>();
            while (reader.BaseStream.Position < payload.Length && payload[reader.BaseStream.Position] != 0xFF)
            {
                string pname = Encoding.Unicode.GetString(reader.ReadBytes(reader.ReadByte() * 2));
                byte status = reader.ReadByte();
                var type = TdsType.ReadInfo(reader);
                ps.Add((pname, status, type, type.ReadValue(reader)));
            }
            if (reader.BaseStream.Position < payload.Length) reader.ReadByte(); // batch separator
            string proc = name == "#10" ? "sp_executesql" : TSql.ProcName(name);
            try
            {
                if (proc.Equals("sp_executesql", StringComparison.OrdinalIgnoreCase))
                {
                    var values = ps.Skip(2).Select(x => new MySqlParameter(x.Name, x.Value)).ToList();
                    Execute(TSql.Translate((string)ps[0].Value, ProcParams), values, r, TokDoneInProc);
                    r.Token(TokReturnStatus).Write(0);
                }
                else if (name.StartsWith('#'))
                    throw new TSqlException(2812, $"The system procedure with ID {name[1..]} is not supported by the stand-in.");
                else
                    CallProcedure(proc, ps, r);
                r.Done(TokDoneProc, 0, 0, 0);
            }
            catch (Exception ex) when (ex is not IOException and not SocketException)
            {
                Error(r, ex, proc);
                r.Done(TokDoneProc, DoneError, 0, 0);
            }
        }
    }

    /// <summary>CALL proc(...), the client's named parameters put in the declared order; OUT values come back as RETURNVALUE.</summary>
    void CallProcedure(string proc, List<(string Name, byte Status, TdsType Type, object Value)> ps, Response r)
    {
        var decl = ProcParams(proc) ?? throw new TSqlException(2812, $"Could not find stored procedure '{proc}'.");
        var args = Enumerable.Repeat("NULL", decl.Count).ToArray();
        var values = new List<MySqlParameter>();
        var outputs = new List<(int Ordinal, int Index)>();
        var setOutputs = new List<string>();
        for (int ordinal = 0; ordinal < ps.Count; ordinal++)
        {
            var p = ps[ordinal];
            int index = p.Name == "" ? ordinal : TSql.FindParam(decl, p.Name);
            if (index < 0 || index >= decl.Count)
                throw new TSqlException(8145, $"{p.Name} is not a parameter for procedure {proc}.");
            values.Add(new MySqlParameter($"@__p{index}", p.Value));
            if (decl[index].Mode is "OUT" or "INOUT")
            {
                args[index] = $"@__out{index}";
                setOutputs.Add($"@__out{index} = {(decl[index].Mode == "OUT" ? "NULL" : $"@__p{index}")}");
            }
            else args[index] = $"@__p{index}";
            if ((p.Status & 0x01) != 0) outputs.Add((ordinal, index));
        }
        var statements = new List<string>();
        if (setOutputs.Count > 0) statements.Add("SET " + string.Join(", ", setOutputs));
        statements.Add($"CALL `{proc}`({string.Join(", ", args)})");
        Execute(statements, values, r, TokDoneInProc);

        object[] results = new object[outputs.Count];
        if (outputs.Count > 0)
        {
            using var cmd = new MySqlCommand("SELECT " + string.Join(", ", outputs.Select(o => args[o.Index].StartsWith("@__out") ? args[o.Index] : "NULL")), db);
            using var reader = cmd.ExecuteReader();
            reader.Read();
            for (int i = 0; i < outputs.Count; i++)
                results[i] = args[outputs[i].Index].StartsWith("@__out") ? reader.GetValue(i) : ps[outputs[i].Ordinal].Value;
        }
        // The return status is always 0 here, unlike SQL Server, which returns the value of the
        // procedure's RETURN statement.
        r.Token(TokReturnStatus).Write(0);
        for (int i = 0; i < outputs.Count; i++)
        {
            var p = ps[outputs[i].Ordinal];
            var w = r.Token(TokReturnValue);
            w.Write((ushort)outputs[i].Ordinal);
            WriteBVarChar(w, p.Name);
            w.Write((byte)0x01);
            w.Write(0u);          // user type
            w.Write((ushort)0x01); // nullable
            p.Type.WriteInfo(w);
            p.Type.WriteValue(w, results[i]);
        }
    }

    /// <summary>Runs MariaDB statements in turn, sending each result set and each row count.</summary>
    void Execute(List<string> statements, List<MySqlParameter> values, Response r, byte doneToken)
    {
        foreach (string sql in statements)
        {
            using var cmd = new MySqlCommand(sql, db) { CommandTimeout = 0 };
            foreach (var v in values) cmd.Parameters.Add(v.Clone());
            using var reader = cmd.ExecuteReader();
            bool results = false;
            do
            {
                if (reader.FieldCount == 0) continue;
                results = true;
                var columns = reader.GetColumnSchema();
                var types = columns.Select(c => TdsType.ForColumn((MySqlDbColumn)c)).ToArray();
                var w = r.Token(TokColMetadata);
                w.Write((ushort)columns.Count);
                for (int i = 0; i < columns.Count; i++)
                {
                    w.Write(0u);           // user type
                    // Every column is flagged nullable here, whereas SQL Server sends each
                    // column's actual nullability and other flags.
                    w.Write((ushort)0x09); // nullable, updateable unknown
                    types[i].WriteInfo(w);
                    WriteBVarChar(w, columns[i].ColumnName ?? "");
                }
                long rows = 0;
                while (reader.Read())
                {
                    r.Token(TokRow);
                    for (int i = 0; i < types.Length; i++) types[i].WriteValue(w, reader.IsDBNull(i) ? DBNull.Value : reader.GetValue(i));
                    rows++;
                    r.SendFullPackets();
                }
                r.Done(doneToken, DoneCount, CurCmdSelect, rows);
            } while (reader.NextResult());
            reader.Close();
            if (!results)
            {
                if (reader.RecordsAffected >= 0) r.Done(doneToken, DoneCount, CurCmdDml, reader.RecordsAffected);
                else r.Done(doneToken, 0, 0, 0);
            }
        }
    }

    void Error(Response r, Exception ex, string proc = "")
    {
        if (ex is MySqlException my)
        {
            int number = my.Number switch { 1146 => 208, 1062 => 2627, 1054 => 207, 1064 => 102, 1213 => 1205, var n => n };
            WriteError(r, number, 16, my.Message, proc);
        }
        else WriteError(r, ex is TSqlException t ? t.Number : 50000, 16, ex.Message, proc);
    }

    /// <summary>The declared parameters of a procedure in the current database, or null if there is none.</summary>
    IList<ProcParam> ProcParams(string name)
    {
        using var exists = new MySqlCommand("SELECT COUNT(*) FROM information_schema.ROUTINES WHERE ROUTINE_SCHEMA = DATABASE() AND ROUTINE_NAME = @n AND ROUTINE_TYPE = 'PROCEDURE'", db);
        exists.Parameters.AddWithValue("@n", name);
        if (Convert.ToInt64(exists.ExecuteScalar()) == 0) return null;
        using var cmd = new MySqlCommand("SELECT PARAMETER_NAME, PARAMETER_MODE FROM information_schema.PARAMETERS WHERE SPECIFIC_SCHEMA = DATABASE() AND SPECIFIC_NAME = @n AND ROUTINE_TYPE = 'PROCEDURE' AND ORDINAL_POSITION > 0 ORDER BY ORDINAL_POSITION", db);
        cmd.Parameters.AddWithValue("@n", name);
        using var reader = cmd.ExecuteReader();
        var list = new List<ProcParam>();
        while (reader.Read()) list.Add(new ProcParam(reader.GetString(0), reader.GetString(1)));
        return list;
    }

    // ------------------------------------------------------------------ transactions

    void RunSql(string sql)
    {
        using var cmd = new MySqlCommand(sql, db);
        cmd.ExecuteNonQuery();
    }

    void DoTransaction(byte[] payload, Response r)
    {
        var reader = AfterAllHeaders(payload);
        int request = reader.ReadUInt16();
        try
        {
            switch (request)
            {
                case 5: // begin
                    int isolation = reader.ReadByte();
                    string level = isolation switch { 1 => "READ UNCOMMITTED", 2 => "READ COMMITTED", 3 => "REPEATABLE READ", 4 or 5 => "SERIALIZABLE", _ => null };
                    if (level != null) RunSql("SET TRANSACTION ISOLATION LEVEL " + level);
                    RunSql("START TRANSACTION");
                    transaction = (long)spid << 32 | ++transactionCount;
                    EnvChange(r, 8, BitConverter.GetBytes(transaction), Array.Empty<byte>(), false);
                    break;
                case 7: // commit
                    RunSql("COMMIT");
                    EnvChange(r, 9, Array.Empty<byte>(), BitConverter.GetBytes(transaction), false);
                    transaction = 0;
                    break;
                case 8: // rollback, or rollback to a savepoint
                    string savepoint = Encoding.Unicode.GetString(reader.ReadBytes(reader.ReadByte()));
                    if (savepoint != "") { RunSql($"ROLLBACK TO SAVEPOINT `{savepoint.Replace("`", "``")}`"); break; }
                    RunSql("ROLLBACK");
                    EnvChange(r, 10, Array.Empty<byte>(), BitConverter.GetBytes(transaction), false);
                    transaction = 0;
                    break;
                case 9: // save
                    RunSql($"SAVEPOINT `{Encoding.Unicode.GetString(reader.ReadBytes(reader.ReadByte())).Replace("`", "``")}`");
                    break;
                default:
                    // Distributed-transaction requests, such as getting the DTC address or
                    // promoting a transaction, fail here with error 3910, whereas SQL Server
                    // carries them out.
                    throw new TSqlException(3910, $"Transaction manager request {request} is not supported by the stand-in.");
            }
            r.Done(TokDone, 0, 0, 0);
        }
        catch (Exception ex) when (ex is not IOException and not SocketException)
        {
            Error(r, ex);
            r.Done(TokDone, DoneError, 0, 0);
        }
    }
}
