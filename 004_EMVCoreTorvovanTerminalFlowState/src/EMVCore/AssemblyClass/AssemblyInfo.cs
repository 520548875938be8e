using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;

using EMVCore.TorvovanTerminal.FlowState;

namespace EMVCore.AssemblyClass
{
    /// <summary>
    /// Names the flow state that a step hands on to, for AssemblyInfo.CreateInstance.
    /// </summary>
    public class AssemblyParameters
    {
        private string identify;

        public AssemblyParameters(string identify)
        {
            this.identify = identify;
        }

        public string Identify
        {
            get { return identify; }
        }
    }

    /// <summary>
    /// Creates the flow states that the application supplies. The name is looked up in Types,
    /// else as a flow state class name (full or simple) in the loaded assemblies; of that class the
    /// most derived subclass found (the application's "Ex" class) is created. An unknown name
    /// gives null, which ends the chain.
    /// </summary>
    public static class AssemblyInfo
    {
        private static Dictionary<string, Type> types = new Dictionary<string, Type>
        {
            // The log-sending step, which sends the log Base64-encoded.
            { "SendLogSendResult64", typeof(EMVCore.TorvovanTerminal.FlowState.Common.SendLog.SendLogSend) }
        };

        /// <summary>
        /// Flow state types by name; the host may add its own.
        /// </summary>
        public static Dictionary<string, Type> Types
        {
            get { return types; }
            set { types = value; }
        }

        public static FlowState CreateInstance(AssemblyParameters parameters)
        {
            if (parameters == null || string.IsNullOrEmpty(parameters.Identify))
            {
                return null;
            }
            List<Type> flowStates = LoadedFlowStates();
            Type type;
            if (!Types.TryGetValue(parameters.Identify, out type))
            {
                type = flowStates.FirstOrDefault(t => t.FullName == parameters.Identify || t.Name == parameters.Identify);
            }
            if (type == null)
            {
                return null;
            }
            foreach (Type t in flowStates)
            {
                if (type.IsAssignableFrom(t) && t != type)
                {
                    type = t;
                }
            }
            return (FlowState)Activator.CreateInstance(type, true);
        }

        private static List<Type> LoadedFlowStates()
        {
            List<Type> flowStates = new List<Type>();
            foreach (Assembly assembly in AppDomain.CurrentDomain.GetAssemblies())
            {
                Type[] assemblyTypes;
                try
                {
                    assemblyTypes = assembly.GetTypes();
                }
                catch (ReflectionTypeLoadException ex)
                {
                    assemblyTypes = ex.Types;
                }
                flowStates.AddRange(assemblyTypes.Where(t => t != null && typeof(FlowState).IsAssignableFrom(t) && !t.IsAbstract));
            }
            return flowStates;
        }
    }

    /// <summary>
    /// Settlement result screens, named by the flow state that shows each.
    /// </summary>
    public static class WindowItem
    {
        public const string SETTLEMENT_CONFIRM_WINDOW_360 = "SettlementOnlineSuccessApprove";
        public const string SETTLEMENT_ONLINE_SUCCESS_DECLINE_720 = "SettlementOnlineSuccessDecline";
        public const string SETTLEMENT_ONLINE_DECLINE_990 = "SettlementFault";
        public const string SETTLEMENT_ONLINE_FAILURE_DECLINE_830 = "SettlementOnlineFailureDecline";
    }

    /// <summary>
    /// PIN input: the step that saves the reader log before leaving.
    /// </summary>
    public static class APP_ASSEMBLY_INPUTPIN_SAVELOG
    {
        public static AssemblyParameters CreateParameters(FlowState flowState)
        {
            return new AssemblyParameters("InputPINSendLog");
        }
    }

    /// <summary>
    /// PIN input: the step after an offline approval.
    /// </summary>
    public static class APP_ASSEMBLY_INPUTPIN_OFFLINEAPPROVE
    {
        public static AssemblyParameters CreateParameters(FlowState flowState)
        {
            return new AssemblyParameters("InputPINOfflineApprove");
        }
    }
}
