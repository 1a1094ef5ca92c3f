// Stand-in for the Rebex components (paid, not to be had here); laid from the compile-only skeleton.
namespace Rebex.Net
{
    public class Ftp
    {
        public Ftp() { }
        public Ftp(object arg0, params object[] args) : this() { }
        public object Abort(params object[] args) { return null; }
        public object BeginGetList(params object[] args) { return null; }
        public object ChangeDirectory(params object[] args) { return null; }
        public object Connect(params object[] args) { return null; }
        public object DeleteFile(params object[] args) { return null; }
        public object Disconnect(params object[] args) { return null; }
        public object EndGetList(params object[] args) { return null; }
        public object GetCurrentDirectory(params object[] args) { return null; }
        public object GetFile(params object[] args) { return null; }
        public object GetFileDateTime(params object[] args) { return null; }
        public object GetFileLength(params object[] args) { return null; }
        public object GetList(params object[] args) { return null; }
        public object GetNameList { get; set; }
        public object Login(params object[] args) { return null; }
        public object PutFile(params object[] args) { return null; }
        public object Settings { get; set; }
        public event System.EventHandler StateChanged;
    }

    public class FtpItemCollection
    {
        public FtpItemCollection() { }
        public object this[params object[] index] { get { return null; } set { } }
        public object Count { get; set; }
        public object Sort(params object[] args) { return null; }
    }

    public class FtpStateChangedEventArgs : System.EventArgs
    {
        public FtpStateChangedEventArgs() { }
        public object NewState { get; set; }
    }

    public class FtpTransferProgressEventArgs : System.EventArgs
    {
        public FtpTransferProgressEventArgs() { }
        public object BytesTransferred { get; set; }
        public object State { get; set; }
    }

    public interface ICertificateVerifier
    {
        TlsCertificateAcceptance Verify(TlsSocket socket, string commonName, Rebex.Security.Certificates.CertificateChain certificateChain);
    }

    public class Sftp
    {
        public Sftp() { }
        public Sftp(object arg0, params object[] args) : this() { }
        public object BeginGetList(params object[] args) { return null; }
        public object ChangeDirectory(params object[] args) { return null; }
        public object Connect(params object[] args) { return null; }
        public object DeleteFile(params object[] args) { return null; }
        public object Disconnect(params object[] args) { return null; }
        public object EndGetList(params object[] args) { return null; }
        public object GetCurrentDirectory(params object[] args) { return null; }
        public object GetFile(params object[] args) { return null; }
        public object GetFileDateTime(params object[] args) { return null; }
        public object GetList { get; set; }
        public object Login(params object[] args) { return null; }
        public object PutFile(params object[] args) { return null; }
        public object Session { get; set; }
        public object Settings { get; set; }
    }

    public class SftpException : System.Exception
    {
        public SftpException() { }
        public object InnerException { get; set; }
        public object Message { get; set; }
    }

    public class SftpItemCollection
    {
        public SftpItemCollection() { }
        public object this[params object[] index] { get { return null; } set { } }
        public object Count { get; set; }
        public object Sort(params object[] args) { return null; }
    }

    public class SftpTransferProgressChangedEventArgs : System.EventArgs
    {
        public SftpTransferProgressChangedEventArgs() { }
    }

    public class Smtp
    {
        public Smtp() { }
        public Smtp(object arg0, params object[] args) : this() { }
        public object Connect(params object[] args) { return null; }
        public object Login(params object[] args) { return null; }
        public object Send(params object[] args) { return null; }
    }

    public class SshException
    {
        public SshException() { }
        public object Status { get; set; }
    }

    public enum SshExceptionStatus { PasswordChangeRequired = 0 }

    [System.Flags] public enum SshKeyExchangeAlgorithm { All = 1, Any = 2, Curve25519 = 4, DiffieHellmanGroup14SHA1 = 8, DiffieHellmanGroup14SHA256 = 16, DiffieHellmanGroup15SHA512 = 32, DiffieHellmanGroup16Sha512 = 64, DiffieHellmanGroup1SHA1 = 128, DiffieHellmanGroupExchangeSHA1 = 256, DiffieHellmanGroupExchangeSHA256 = 512, DiffieHellmanGroupExchangeSha512 = 1024, EllipticCurveDiffieHellmanNistP256 = 2048, EllipticCurveDiffieHellmanNistP384 = 4096, EllipticCurveDiffieHellmanNistP521 = 8192, EllipticCurveDiffieHellmanSha2Nistp256 = 16384, EllipticCurveDiffieHellmanSha2Nistp384 = 32768, EllipticCurveDiffieHellmanSha2Nistp521 = 65536, None = 131072 }

    public class SshParameters
    {
        public SshParameters() { }
        public SshParameters(object arg0, params object[] args) : this() { }
        public object Compression { get; set; }
        public object KeyExchangeAlgorithms { get; set; }
    }

    public enum SshPasswordChangeResult { Changed = 0, Denied = 1, NotChanged = 2 }

    public class SshPrivateKey
    {
        public SshPrivateKey() { }
        public SshPrivateKey(object arg0, params object[] args) : this() { }
    }

    public enum SslMode { Explicit = 0 }

    public enum TlsCertificateAcceptance { Accept = 0, Bad = 1 }

    public class TlsParameters
    {
        public TlsParameters() { }
        public object CertificateVerifier { get; set; }
    }

    public class TlsSocket
    {
        public TlsSocket() { }
    }
}
