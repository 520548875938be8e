using AxOposCAT_FenradorCO;
using Xunit;

namespace OposCAT.Tests
{
    public class EventMulticasterTests
    {
        // The screens answer a terminal error by setting e.pErrorResponse (OPOS_ER_CLEAR); the
        // wrapper must hand that value back to the terminal through the event's ref argument.
        [Fact]
        public void ErrorResponseSetByHandlerReachesTheDevice()
        {
            using (var ax = new AxOPOSCAT_FENRADOR())
            {
                object sender = null;
                ax.ErrorEvent += (s, e) => { sender = s; Assert.Equal(114, e.responseCodeInt); e.pErrorResponse = 12; };
                int response = 11;
                new AxOPOSCAT_FENRADOREventMulticaster(ax).ErrorEvent(114, 1050, 1, ref response);
                Assert.Equal(12, response);
                Assert.Same(ax, sender);
            }
        }
    }
}
