// Namespaces that the flow-state files import but that hold no type of this library; they are
// declared here so the using directives resolve.
namespace EMVCore.Shift { }
namespace EMVCore.Trace { }
namespace EMVCore.Util { }
namespace EMVCore.Common.Log { }
namespace EMVCore.TorvovanTerminal.TLVParser.Generator { }
namespace EMVCore.TorvovanTerminal.TorvovanManager.MPICommandForward.ParameterStructs.CT { }
namespace EMVCore.TorvovanTerminal.EMVTransaction.EMVTX.Structure { }
namespace EMVCore.TorvovanTerminal.FlowState.Common.Login { }
namespace EMVCore.TorvovanTerminal.FlowState.Common.LanSetting { }
namespace EMVCore.TorvovanTerminal.FlowState.Status { }
namespace EMVCore.TorvovanTerminal.FlowState.Connect { }
namespace EMVCore.TorvovanTerminal.FlowState.ApproveDecline { }
