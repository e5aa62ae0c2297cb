// Stand-in for the COM interop "Windows Script Host Object Model" (IWshRuntimeLibrary, wshom.ocx),
// which no package registry serves. MDIForm1 builds one WshShellClass and never calls it.
namespace IWshRuntimeLibrary
{
    public class WshShellClass
    {
    }
}
