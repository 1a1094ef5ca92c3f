// Stand-in for the Rebex components (paid, not to be had here): the server certificate chain handed to an
// ICertificateVerifier, as the TLS layer (FluentFTP over SslStream) checked it.
using System.Net.Security;
using System.Security.Cryptography.X509Certificates;

namespace Rebex.Security.Certificates
{
    public enum ValidationOptions { None = 0 }

    public class ValidationResult
    {
        internal ValidationResult(bool valid) { Valid = valid; }
        public bool Valid { get; }
    }

    public class CertificateChain
    {
        readonly X509Chain chain; readonly SslPolicyErrors errors;
        internal CertificateChain(X509Chain chain, SslPolicyErrors errors) { this.chain = chain; this.errors = errors; }

        /// <summary>Valid when the chain is trusted and the certificate names the server; no problem is tolerated.</summary>
        public ValidationResult Validate(string commonName, ValidationOptions options)
        {
            return new ValidationResult(errors == SslPolicyErrors.None && chain != null);
        }
    }
}
