/*
 * Stand-in for Windows' winmm.dll, which this machine does not have. Built beside the program as
 * libwinmm.so, where Mono finds it for FrmMessageBox's PlaySound. There is no sound device here:
 * PlaySoundA plays nothing and reports success, as Windows does for a sound it has queued.
 */
int PlaySoundA(const char *name, int module, int flags)
{
    (void)name;
    (void)module;
    (void)flags;
    return 1;
}
