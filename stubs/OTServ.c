/* Stand-in for the game server (OTServ): not the real server. A native program named OTServ
   that stays up doing nothing until it is killed, so the restarter can start, find and kill it. */
#include <unistd.h>

int main(void)
{
    for (;;)
        pause();
}
