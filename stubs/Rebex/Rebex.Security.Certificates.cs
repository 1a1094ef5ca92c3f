// Stand-in for the Rebex components (paid, not to be had here); laid from the compile-only skeleton.
namespace Rebex.Security.Certificates
{
    public class CertificateChain
    {
        public CertificateChain() { }
        public object Validate(params object[] args) { return null; }
    }

    [System.Flags] public enum ValidationOptions { None = 1 }

    public class ValidationResult
    {
        public ValidationResult() { }
        public object Valid { get; set; }
    }
}
