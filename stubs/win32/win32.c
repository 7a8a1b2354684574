/* Stand-in for Windows: the kernel32 and gdi32 members the suite declares, for running under Mono
   on Linux (see build.sh). Called members only. */
