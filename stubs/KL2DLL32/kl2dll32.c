/* Stand-in for KL2DLL32.DLL, the hardware key's library, as it answers with no key attached:
   every call returns 0. The program's App.exe.config maps "_KFUNC@16" and "_KEYBD@4" (names
   GNU ld cannot export) to kfunc16 and keybd4. */
int kfunc16(int p0, int p1, int p2, int p3)
{
    (void)p0; (void)p1; (void)p2; (void)p3;
    return 0;
}

int keybd4(int p0)
{
    (void)p0;
    return 0;
}
