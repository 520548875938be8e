// Namespaces that the module's files import but in which no type of the module or of EMVCore
// lives; declared here (empty) so the using directives resolve.
namespace BelmeTia.View { }
namespace BelmeTia.Logs { }
namespace BelmeTia.Exceptions { }
namespace BelmeTia.PawAPI.Model { }
namespace EMVCore.Shared { }
namespace EMVCore.TorvovanTerminal.TorvovanManager.Util { }
namespace EMVCore.TorvovanTerminal.Others.Settings { }
namespace EMVCore.TorvovanTerminal.Settings.Configuration { }
namespace EMVCore.TorvovanTerminal.FlowState.LastTransaction { }
namespace EMVCore.TorvovanTerminal.FlowState.Common.Extra.MST { }
namespace EMVCore.TorvovanTerminal.FlowState.AuthByIC { }
namespace EMVCore.TorvovanTerminal.FlowState.AuthByMS { }
