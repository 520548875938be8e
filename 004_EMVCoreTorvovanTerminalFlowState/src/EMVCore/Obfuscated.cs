using EMVCore.AssemblyClass;
using EMVCore.TorvovanTerminal.FlowState;

/// <summary>
/// Leftovers of the obfuscator's string-decrypt calls (i.cj(id), h.bz(flow, name)). The hidden
/// strings are not decoded: i.cj hands back the id itself as text, and h.bz passes the name it is
/// given through as the assembly identifier.
/// </summary>
internal static class i
{
    internal static string cj(int id)
    {
        return id.ToString();
    }
}

internal static class h
{
    internal static AssemblyParameters bz(FlowState flowState, string name)
    {
        return new AssemblyParameters(name);
    }
}
