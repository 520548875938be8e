/* Stand-in for wininet.dll (Windows, not on this machine): InternetGetConnectedState, which 012's
   frm00MAIN_Load asks before its online start. It reports what this machine can tell: connected over
   the LAN while a network interface other than loopback is up and running, else not connected.
   Mono finds it through the dllmap of 012's App.config. */
#include <ifaddrs.h>
#include <net/if.h>

#define INTERNET_CONNECTION_LAN 0x02

int InternetGetConnectedState(int *lpdwFlags, int dwReserved)
{
    struct ifaddrs *list, *i;
    int up = 0;
    (void)dwReserved;
    if (getifaddrs(&list) == 0) {
        for (i = list; i; i = i->ifa_next)
            if ((i->ifa_flags & IFF_UP) && (i->ifa_flags & IFF_RUNNING) && !(i->ifa_flags & IFF_LOOPBACK)) up = 1;
        freeifaddrs(list);
    }
    if (lpdwFlags) *lpdwFlags = up ? INTERNET_CONNECTION_LAN : 0;
    return up;
}
