// Stand-in for Microsoft SQL Server: listens on 127.0.0.1 for System.Data.SqlClient (TDS) and gives each
// connection its own MariaDB session. Usage: SqlServerStandIn [tds-port (14330)] [mariadb-port (33306)]
using System.Net;
using System.Net.Sockets;
using SqlServerStandIn;

int port = args.Length > 0 ? int.Parse(args[0]) : 14330;
int mariaDbPort = args.Length > 1 ? int.Parse(args[1]) : 33306;

var listener = new TcpListener(IPAddress.Loopback, port);
listener.Start();
Console.WriteLine($"SQL Server stand-in on 127.0.0.1:{port}, MariaDB on 127.0.0.1:{mariaDbPort}");
for (ushort spid = 51; ; spid = (ushort)(spid == ushort.MaxValue ? 51 : spid + 1))
{
    var client = listener.AcceptTcpClient();
    client.NoDelay = true;
    var session = new TdsSession(client, spid, mariaDbPort);
    new Thread(session.Run) { IsBackground = true }.Start();
}
