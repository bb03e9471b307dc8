/* Stand-in for Windows' kernel32, which does not exist here: only SetThreadExecutionState,
   the one function Launcher declares. It keeps the requested state and returns the previous
   one, so a run or test can read what was last asked for. Nothing is kept awake. */
static int state;

int SetThreadExecutionState(int flags)
{
    int previous = state;
    state = flags;
    return previous;
}
