// Stand-in for Microsoft.Win32.TaskScheduler (the Windows Task Scheduler is not on these machines).
// Compile-level placeholder; filled by the Rebex, Advantage and Task Scheduler stand-ins issue.
namespace Microsoft.Win32.TaskScheduler
{
}
