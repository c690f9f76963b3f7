// Stand-in for the e-file server that receives the PIN requests of the e-file builder (006): a
// small FTP server on this machine that stores every uploaded file in one folder. It speaks the
// commands an FTP upload sends (login, TYPE, PWD/CWD, PASV/EPSV, STOR, QUIT) and accepts any
// login. Start: EfileUploadServer <port> <folder>; point the builder's EfileUploadUrl setting at
// ftp://127.0.0.1:<port>/.
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace EfileUploadServer
{
    static class Program
    {
        static void Main(string[] args)
        {
            int port = args.Length > 0 ? int.Parse(args[0]) : 2121;
            string folder = args.Length > 1 ? args[1] : "uploads";
            Directory.CreateDirectory(folder);
            TcpListener listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            Console.WriteLine("Listening on ftp://127.0.0.1:" + port + "/, storing into " + Path.GetFullPath(folder));
            while (true)
            {
                TcpClient client = listener.AcceptTcpClient();
                new Thread(() => Serve(client, folder)) { IsBackground = true }.Start();
            }
        }

        static void Serve(TcpClient client, string folder)
        {
            using (client)
            using (NetworkStream stream = client.GetStream())
            using (StreamReader reader = new StreamReader(stream, Encoding.ASCII))
            using (StreamWriter writer = new StreamWriter(stream, Encoding.ASCII) { NewLine = "\r\n", AutoFlush = true })
            {
                TcpListener passive = null;
                writer.WriteLine("220 E-file upload stand-in ready");
                string line;
                while ((line = reader.ReadLine()) != null)
                {
                    int space = line.IndexOf(' ');
                    string command = (space < 0 ? line : line.Substring(0, space)).ToUpperInvariant();
                    string argument = space < 0 ? "" : line.Substring(space + 1);
                    switch (command)
                    {
                        case "USER": writer.WriteLine("331 Password required"); break;
                        case "PASS": writer.WriteLine("230 Logged in"); break;
                        case "SYST": writer.WriteLine("215 UNIX Type: L8"); break;
                        case "PWD": writer.WriteLine("257 \"/\" is the current directory"); break;
                        case "CWD": writer.WriteLine("250 Directory changed"); break;
                        case "TYPE": writer.WriteLine("200 Type set"); break;
                        case "OPTS": writer.WriteLine("200 OK"); break;
                        case "PASV":
                        case "EPSV":
                            passive = new TcpListener(IPAddress.Loopback, 0);
                            passive.Start();
                            int port = ((IPEndPoint)passive.LocalEndpoint).Port;
                            writer.WriteLine(command == "PASV"
                                ? "227 Entering Passive Mode (127,0,0,1," + (port / 256) + "," + (port % 256) + ")"
                                : "229 Entering Extended Passive Mode (|||" + port + "|)");
                            break;
                        case "STOR":
                            if (passive == null)
                            {
                                writer.WriteLine("425 Use PASV first");
                                break;
                            }
                            writer.WriteLine("150 Opening data connection");
                            string target = Path.Combine(folder, Path.GetFileName(argument.Replace('\\', '/')));
                            using (TcpClient data = passive.AcceptTcpClient())
                            using (FileStream file = File.Create(target))
                                data.GetStream().CopyTo(file);
                            passive.Stop();
                            passive = null;
                            Console.WriteLine("Stored " + target);
                            writer.WriteLine("226 Transfer complete");
                            break;
                        case "QUIT": writer.WriteLine("221 Bye"); return;
                        // Every command not listed, among them PORT for active mode, LIST, RETR
                        // and DELE, gets 502 here, so an upload works only through PASV or EPSV
                        // and stored files cannot be listed or read back over FTP, as a full FTP
                        // server would allow.
                        default: writer.WriteLine("502 Command not implemented"); break;
                    }
                }
            }
        }
    }
}
