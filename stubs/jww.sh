#!/bin/sh
# Stand-in for the host CAD system: writes jwc_temp.txt (stubs/jwc_temp.txt, or the file given
# as argument) into stubs/work/, runs the built program there with mono, and prints temp.txt
# once the program closes. stubs/work/ keeps the phrase history and settings between runs.
here=$(cd "$(dirname "$0")" && pwd)
mkdir -p "$here/work"
cp "${1:-$here/jwc_temp.txt}" "$here/work/jwc_temp.txt"
rm -f "$here/work/temp.txt"
cd "$here/work" && mono "$here/../src/bin/Debug/net48/dateints.exe"
[ -f temp.txt ] && cat temp.txt
