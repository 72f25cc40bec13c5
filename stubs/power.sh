#!/bin/sh
# Stand-in for Windows' shutdown.exe and rundll32.exe, placed under C:/WINDOWS/system32/ in the
# run folder by run.sh: it powers nothing off, it appends its name and command line to
# power.log in the working folder.
echo "$(basename "$0") $*" >> power.log
