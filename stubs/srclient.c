/* Stand-in for Windows' Srclient.dll, built to libSrclient.so beside the exe:
   SRRemoveRestorePoint deletes that point's file from the folder RestorePoints of the working
   folder, as the SystemRestore stand-in (SystemRestore.vb) keeps them. */
#include <stdio.h>

int SRRemoveRestorePoint(int index)
{
    char path[32];
    snprintf(path, sizeof path, "RestorePoints/%d", index);
    return remove(path) == 0 ? 0 : 1;
}
