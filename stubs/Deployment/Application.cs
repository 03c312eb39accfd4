// Stand-in for System.Deployment.Application (ClickOnce), which Mono does not have. A program run
// here is never a ClickOnce install: IsNetworkDeployed is false, CurrentDeployment throws
// InvalidDeploymentException, and an in-place hosting manager cannot be made on this platform
// (PlatformNotSupportedException), so the callers take their own error paths.
using System.ComponentModel;

namespace System.Deployment.Application
{
    public sealed class ApplicationDeployment
    {
        private ApplicationDeployment() { }

        public static bool IsNetworkDeployed => false;

        public static ApplicationDeployment CurrentDeployment =>
            throw new InvalidDeploymentException("The application is not a ClickOnce deployment.");

        public Version CurrentVersion => null;
    }

    public class InvalidDeploymentException : SystemException
    {
        public InvalidDeploymentException(string message) : base(message) { }
    }

    public class GetManifestCompletedEventArgs : AsyncCompletedEventArgs
    {
        internal GetManifestCompletedEventArgs(Exception error) : base(error, false, null) { }
        public Version Version => null;
    }

    public class DownloadApplicationCompletedEventArgs : AsyncCompletedEventArgs
    {
        internal DownloadApplicationCompletedEventArgs(Exception error) : base(error, false, null) { }
    }

    public class InPlaceHostingManager : IDisposable
    {
        public InPlaceHostingManager(Uri deploymentManifest, bool launchInHostProcess)
        {
            throw new PlatformNotSupportedException("ClickOnce in-place hosting is not supported on this platform.");
        }

        public event EventHandler<GetManifestCompletedEventArgs> GetManifestCompleted;
        public event EventHandler<DownloadApplicationCompletedEventArgs> DownloadApplicationCompleted;

        public void GetManifestAsync() =>
            GetManifestCompleted?.Invoke(this, new GetManifestCompletedEventArgs(new PlatformNotSupportedException()));

        public void AssertApplicationRequirements(bool grantApplicationTrust) => throw new PlatformNotSupportedException();

        public void DownloadApplicationAsync() =>
            DownloadApplicationCompleted?.Invoke(this, new DownloadApplicationCompletedEventArgs(new PlatformNotSupportedException()));

        public void Dispose() { }
    }
}
