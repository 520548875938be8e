using EMVCore.AssemblyClass;

// In the flow-state namespace so that every flow state finds these without a using directive.
namespace EMVCore.TorvovanTerminal.FlowState
{
    /// <summary>
    /// The ways the flow states name the state they hand on to.
    /// </summary>
    public static class AssemblyParametersExtensions
    {
        public static AssemblyParameters GetParameter(this FlowState flowState, string identify)
        {
            return new AssemblyParameters(identify);
        }

        public static AssemblyParameters GetAssemblyParameters(this FlowState flowState, string identify)
        {
            return new AssemblyParameters(identify);
        }

        public static AssemblyParameters GetAssemblyIdentify(this FlowState flowState, string identify)
        {
            return new AssemblyParameters(identify);
        }
    }
}
