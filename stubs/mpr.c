/* Stand-in for mpr.dll's WNetGetConnectionA (tpRegistryMod.TPGetDataPath). There are no mapped
 * network drives here: it answers ERROR_NOT_CONNECTED (2250) and leaves the buffer as it is, so
 * the UNC path stays empty and the local clock is used. Built into libmpr.so beside the exe. */
int WNetGetConnectionA(const char *localName, char *remoteName, int *length) { return 2250; }
