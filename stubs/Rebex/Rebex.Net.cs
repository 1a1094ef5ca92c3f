// Stand-in for the Rebex components (paid, not to be had here): the Rebex.Net names the code uses.
// Sftp hands the work on to SSH.NET, Ftp (FTP and explicit FTPS) to FluentFTP, Smtp to MailKit.
// As with Rebex, Connect opens the session (here: reaches the server and reads its greeting) and Login
// authenticates; the underlying client is connected at Login, since these libraries log in as they connect.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net.Security;
using System.Net.Sockets;
using System.Threading.Tasks;
using FluentFTP;
using Renci.SshNet;
using Rebex.Security.Certificates;

namespace Rebex.Net
{
    [Flags]
    public enum SshKeyExchangeAlgorithm
    {
        None = 0, DiffieHellmanGroup1SHA1 = 1, DiffieHellmanGroup14SHA1 = 2, DiffieHellmanGroupExchangeSHA1 = 4, DiffieHellmanGroupExchangeSHA256 = 8,
        EllipticCurveDiffieHellmanNistP256 = 16, EllipticCurveDiffieHellmanNistP384 = 32, EllipticCurveDiffieHellmanNistP521 = 64, Curve25519 = 128,
        DiffieHellmanGroup14SHA256 = 256, DiffieHellmanGroup15SHA512 = 512, DiffieHellmanGroup16Sha512 = 1024, DiffieHellmanGroupExchangeSha512 = 2048,
        EllipticCurveDiffieHellmanSha2Nistp256 = EllipticCurveDiffieHellmanNistP256, EllipticCurveDiffieHellmanSha2Nistp384 = EllipticCurveDiffieHellmanNistP384,
        EllipticCurveDiffieHellmanSha2Nistp521 = EllipticCurveDiffieHellmanNistP521, All = 4095, Any = All
    }

    public class SshParameters
    {
        public SshKeyExchangeAlgorithm KeyExchangeAlgorithms { get; set; } = SshKeyExchangeAlgorithm.Any;
        public bool Compression { get; set; }
        public bool UseLegacyGroupExchange { get; set; }

        static readonly Dictionary<SshKeyExchangeAlgorithm, string[]> KexNames = new Dictionary<SshKeyExchangeAlgorithm, string[]>
        {
            [SshKeyExchangeAlgorithm.DiffieHellmanGroup1SHA1] = new[] { "diffie-hellman-group1-sha1" },
            [SshKeyExchangeAlgorithm.DiffieHellmanGroup14SHA1] = new[] { "diffie-hellman-group14-sha1" },
            [SshKeyExchangeAlgorithm.DiffieHellmanGroupExchangeSHA1] = new[] { "diffie-hellman-group-exchange-sha1" },
            [SshKeyExchangeAlgorithm.DiffieHellmanGroupExchangeSHA256] = new[] { "diffie-hellman-group-exchange-sha256" },
            [SshKeyExchangeAlgorithm.EllipticCurveDiffieHellmanNistP256] = new[] { "ecdh-sha2-nistp256" },
            [SshKeyExchangeAlgorithm.EllipticCurveDiffieHellmanNistP384] = new[] { "ecdh-sha2-nistp384" },
            [SshKeyExchangeAlgorithm.EllipticCurveDiffieHellmanNistP521] = new[] { "ecdh-sha2-nistp521" },
            [SshKeyExchangeAlgorithm.Curve25519] = new[] { "curve25519-sha256", "curve25519-sha256@libssh.org" },
            [SshKeyExchangeAlgorithm.DiffieHellmanGroup14SHA256] = new[] { "diffie-hellman-group14-sha256" },
            [SshKeyExchangeAlgorithm.DiffieHellmanGroup15SHA512] = new[] { "diffie-hellman-group15-sha512" },
            [SshKeyExchangeAlgorithm.DiffieHellmanGroup16Sha512] = new[] { "diffie-hellman-group16-sha512" },
            [SshKeyExchangeAlgorithm.DiffieHellmanGroupExchangeSha512] = new[] { "diffie-hellman-group-exchange-sha512" },
        };

        /// <summary>Keeps only the chosen key exchange methods that SSH.NET offers; none of them (or None) leaves its defaults.</summary>
        internal void ApplyTo(ConnectionInfo info)
        {
            var chosen = new HashSet<string>(KexNames.Where(k => (KeyExchangeAlgorithms & k.Key) != 0).SelectMany(k => k.Value));
            if (!info.KeyExchangeAlgorithms.Keys.Any(chosen.Contains)) return;
            foreach (string sName in info.KeyExchangeAlgorithms.Keys.Where(n => !chosen.Contains(n)).ToList()) info.KeyExchangeAlgorithms.Remove(sName);
        }
    }

    public class SftpSettings
    {
        public SshParameters SshParameters { get; set; } = new SshParameters();
    }

    public enum SshExceptionStatus { PasswordChangeRequired = 7 }

    public class SshException : Exception
    {
        public SshException(string message, Exception inner) : base(message, inner) { }
        /// <summary>
        /// Open creates its SshException without setting Status, so in this stub it stays 0 and a
        /// failed login never reports PasswordChangeRequired, unlike Rebex, which gives that status
        /// when the server demands a new password.
        /// </summary>
        public SshExceptionStatus Status { get; set; }
    }

    public class SftpException : Exception
    {
        public SftpException(string message, Exception inner) : base(message, inner) { }
    }

    public enum SshPasswordChangeResult { NotChanged = 0, Changed = 1, Denied = 2 }

    public class SshPrivateKey
    {
        internal readonly PrivateKeyFile Key;
        public SshPrivateKey(string path, string password) { Key = new PrivateKeyFile(path, string.IsNullOrEmpty(password) ? null : password); }
    }

    /// <summary>An entry of a remote directory listing.</summary>
    public class RemoteItem
    {
        public string Name { get; internal set; }
        public long Length { get; internal set; }
        public DateTime Modified { get; internal set; }
        public bool IsDirectory { get; internal set; }
        public bool IsLink { get; internal set; }
    }

    public class SftpItemCollection
    {
        internal readonly List<RemoteItem> Items;
        internal SftpItemCollection(IEnumerable<RemoteItem> items) { Items = items.ToList(); }
        public int Count => Items.Count;
        public RemoteItem this[int index] => Items[index];
        /// <summary>Sorts by name.</summary>
        public void Sort() { Items.Sort((a, b) => string.CompareOrdinal(a.Name, b.Name)); }
    }

    public class FtpItemCollection : SftpItemCollection
    {
        internal FtpItemCollection(IEnumerable<RemoteItem> items) : base(items) { }
    }

    public class SftpTransferProgressChangedEventArgs : EventArgs { }

    internal static class Net
    {
        /// <summary>Opens a TCP connection and reads the server's first line, as a session's connect does.</summary>
        internal static void Reach(string host, int port)
        {
            using (var tcp = new TcpClient())
            {
                if (!tcp.ConnectAsync(host, port).Wait(30000)) throw new TimeoutException("Timeout exceeded while connecting to " + host + ":" + port + ".");
                tcp.ReceiveTimeout = 30000;
                if (new StreamReader(tcp.GetStream()).ReadLine() == null) throw new IOException("The server closed the connection.");
            }
        }

        internal static Task<T> Begin<T>(Func<T> work, AsyncCallback callback, object state)
        {
            var task = Task.Factory.StartNew(_ => work(), state);
            if (callback != null) task.ContinueWith(t => callback(t));
            return task;
        }

        internal static T End<T>(IAsyncResult ar) { return ((Task<T>)ar).GetAwaiter().GetResult(); }
    }

    public class Sftp
    {
        string host; int port;
        SftpClient client;

        public SftpSettings Settings { get; set; } = new SftpSettings();

        /// <summary>The session, for a password change the server asks for.</summary>
        public SshSession Session => new SshSession(this);

        public void Connect(string serverName, int serverPort = 22)
        {
            Net.Reach(serverName, serverPort);
            host = serverName; port = serverPort;
        }

        public void Login(string userName, string password) { Open(new ConnectionInfo(host, port, userName, new PasswordAuthenticationMethod(userName, password))); }

        public void Login(string userName, SshPrivateKey privateKey) { Open(new ConnectionInfo(host, port, userName, new PrivateKeyAuthenticationMethod(userName, privateKey.Key))); }

        void Open(ConnectionInfo info)
        {
            if (host == null) throw new SftpException("Not connected to the server.", null);
            Settings.SshParameters.ApplyTo(info);
            var c = new SftpClient(info);
            try { c.Connect(); }
            catch (Exception ex) { c.Dispose(); throw new SftpException(ex.Message, new SshException(ex.Message, ex)); }
            client?.Dispose(); client = c;
        }

        SftpClient C => client != null && client.IsConnected ? client : throw new SftpException("Not connected to the server.", null);

        public void Disconnect() { client?.Dispose(); client = null; host = null; }
        public void ChangeDirectory(string remotePath) { C.ChangeDirectory(remotePath); }
        public string GetCurrentDirectory() { return C.WorkingDirectory; }

        public SftpItemCollection GetList()
        {
            return new SftpItemCollection(C.ListDirectory(".").Select(f => new RemoteItem
            { Name = f.Name, Length = f.Length, Modified = f.LastWriteTime, IsDirectory = f.IsDirectory, IsLink = f.IsSymbolicLink }));
        }

        /// <summary>
        /// remotePath is ignored here: the list is always of the current directory, unlike Rebex,
        /// which lists the path it is given.
        /// </summary>
        public IAsyncResult BeginGetList(string remotePath, AsyncCallback callback, object state) { return Net.Begin(GetList, callback, state); }
        public SftpItemCollection EndGetList(IAsyncResult asyncResult) { return Net.End<SftpItemCollection>(asyncResult); }

        public long PutFile(Stream sourceStream, string remotePath) { long l = sourceStream.Position; C.UploadFile(sourceStream, remotePath, true); return sourceStream.Position - l; }
        public long PutFile(string localPath, string remotePath) { using (Stream s = File.OpenRead(localPath)) return PutFile(s, remotePath); }
        public long GetFile(string remotePath, Stream outputStream) { long l = outputStream.Position; C.DownloadFile(remotePath, outputStream); return outputStream.Position - l; }
        public void DeleteFile(string remotePath) { C.DeleteFile(remotePath); }
        public DateTime GetFileDateTime(string remotePath) { return C.GetLastWriteTime(remotePath); }

        public class SshSession
        {
            readonly Sftp owner;
            internal SshSession(Sftp owner) { this.owner = owner; }
            /// <summary>A password change is not offered by this stand-in: the server's answer is Denied.</summary>
            public SshPasswordChangeResult ChangePassword(string userName, string oldPassword, string newPassword) { return SshPasswordChangeResult.Denied; }
            public void Authenticate(string userName, string password) { owner.Login(userName, password); }
        }
    }

    public enum SslMode { Explicit = 1 }

    public enum TlsCertificateAcceptance { Accept = 0, Bad = 1 }

    /// <summary>The TLS connection a certificate is checked for.</summary>
    public class TlsSocket
    {
        internal TlsSocket() { }
    }

    public interface ICertificateVerifier
    {
        TlsCertificateAcceptance Verify(TlsSocket socket, string commonName, CertificateChain certificateChain);
    }

    public class TlsParameters
    {
        public ICertificateVerifier CertificateVerifier { get; set; }
    }

    public class FtpSettings
    {
        public ICertificateVerifier SslServerCertificateVerifier { get; set; }
    }

    public enum FtpState { Disconnected, Connecting, Ready, Transferring }

    public class FtpStateChangedEventArgs : EventArgs
    {
        internal FtpStateChangedEventArgs(FtpState newState) { NewState = newState; }
        public FtpState NewState { get; }
    }

    public class FtpTransferProgressEventArgs : EventArgs
    {
        public long BytesTransferred { get; internal set; }
        public FtpState State { get; internal set; }
    }

    public class Ftp
    {
        string host; int port; bool blnExplicitTls;
        FtpClient client;

        public FtpSettings Settings { get; set; } = new FtpSettings();
        public event EventHandler<FtpStateChangedEventArgs> StateChanged;

        void State(FtpState s) { StateChanged?.Invoke(this, new FtpStateChangedEventArgs(s)); }

        public void Connect(string serverName, int serverPort = 21) { Connect(serverName, serverPort, null); }
        public void Connect(string serverName, int serverPort, SslMode security) { Connect(serverName, serverPort, (SslMode?)security); }

        void Connect(string serverName, int serverPort, SslMode? security)
        {
            State(FtpState.Connecting);
            try { Net.Reach(serverName, serverPort); }
            catch { State(FtpState.Disconnected); throw; }
            host = serverName; port = serverPort; blnExplicitTls = security == SslMode.Explicit;
            State(FtpState.Ready);
        }

        public void Login(string userName, string password)
        {
            if (host == null) throw new InvalidOperationException("Not connected to the server.");
            var c = new FtpClient(host, userName, password, port);
            if (blnExplicitTls)
            {
                c.Config.EncryptionMode = FtpEncryptionMode.Explicit;
                c.ValidateCertificate += (s, e) =>
                {
                    var chain = new CertificateChain(e.Chain, e.PolicyErrors);
                    e.Accept = Settings.SslServerCertificateVerifier != null
                        ? Settings.SslServerCertificateVerifier.Verify(new TlsSocket(), host, chain) == TlsCertificateAcceptance.Accept
                        : e.PolicyErrors == SslPolicyErrors.None;
                };
            }
            try { c.Connect(); }
            catch { c.Dispose(); throw; }
            client?.Dispose(); client = c;
        }

        FtpClient C => client != null && client.IsConnected ? client : throw new InvalidOperationException("Not connected to the server.");

        T Transfer<T>(Func<T> work)
        {
            State(FtpState.Transferring);
            try { return work(); }
            finally { State(FtpState.Ready); }
        }

        public void Disconnect() { client?.Dispose(); client = null; host = null; State(FtpState.Disconnected); }
        /// <summary>Ends the transfer under way by closing the connection.</summary>
        public void Abort() { Disconnect(); }
        public void ChangeDirectory(string remotePath) { C.SetWorkingDirectory(remotePath); }
        public string GetCurrentDirectory() { return C.GetWorkingDirectory(); }

        public FtpItemCollection GetList()
        {
            return Transfer(() => new FtpItemCollection(C.GetListing().Select(f => new RemoteItem
            { Name = f.Name, Length = f.Size, Modified = f.Modified, IsDirectory = f.Type == FtpObjectType.Directory, IsLink = f.Type == FtpObjectType.Link })));
        }

        public IAsyncResult BeginGetList(AsyncCallback callback, object state) { return Net.Begin(GetList, callback, state); }
        public FtpItemCollection EndGetList(IAsyncResult asyncResult) { return Net.End<FtpItemCollection>(asyncResult); }

        /// <summary>The names in the current directory (without their path, as the server's name list gives them).</summary>
        public string[] GetNameList() { return Transfer(() => C.GetNameListing().Select(n => n.Substring(n.LastIndexOf('/') + 1)).ToArray()); }

        public long PutFile(string localPath, string remotePath)
        {
            return Transfer(() => Check(C.UploadFile(localPath, remotePath), remotePath) ? new FileInfo(localPath).Length : 0);
        }

        public long PutFile(Stream sourceStream, string remotePath)
        {
            long l = sourceStream.Position;
            return Transfer(() => Check(C.UploadStream(sourceStream, remotePath), remotePath) ? sourceStream.Position - l : 0);
        }

        public long GetFile(string remotePath, string localPath)
        {
            return Transfer(() => Check(C.DownloadFile(localPath, remotePath), remotePath) ? new FileInfo(localPath).Length : 0);
        }

        public long GetFile(string remotePath, Stream outputStream)
        {
            long l = outputStream.Position;
            return Transfer(() => C.DownloadStream(outputStream, remotePath) ? outputStream.Position - l : throw new IOException("Transfer of " + remotePath + " failed."));
        }

        static bool Check(FtpStatus status, string remotePath) { return status != FtpStatus.Failed ? true : throw new IOException("Transfer of " + remotePath + " failed."); }

        public void DeleteFile(string remotePath) { C.DeleteFile(remotePath); }
        public DateTime GetFileDateTime(string remotePath) { return C.GetModifiedTime(remotePath); }
        public long GetFileLength(string remotePath) { return C.GetFileSize(remotePath); }
    }

    public class Smtp
    {
        readonly MailKit.Net.Smtp.SmtpClient client = new MailKit.Net.Smtp.SmtpClient();

        /// <summary>Connects without TLS, as Rebex does when no security mode is given.</summary>
        public void Connect(string serverName, int serverPort) { client.Connect(serverName, serverPort, MailKit.Security.SecureSocketOptions.None); }

        /// <summary>Authenticates; with no user name there is nothing to authenticate.</summary>
        public void Login(string userName, string password) { if (!string.IsNullOrEmpty(userName)) client.Authenticate(userName, password); }

        public void Send(Rebex.Mail.MailMessage mail) { client.Send(mail.ToMimeMessage()); }
    }
}
