#!/bin/sh
# Starts ZalsaTor under Mono in the working folder run/. The program's C:\BradeRo\... paths are
# plain file and folder names there, so the Help files are copied in under the names it opens.
set -e
cd "$(dirname "$0")"
dotnet build ZalsaTor/src/ZalsaTor.vbproj -v q -nologo
mkdir -p run
cd run
for f in ../ZalsaTor/Help/*; do
    [ -f "$f" ] && cp "$f" "C:\\BradeRo\\Help\\$(basename "$f")"
done
for d in ../ZalsaTor/Help/*/; do
    [ -d "$d" ] && for f in "$d"*; do cp "$f" "C:\\BradeRo\\Help\\$(basename "$d")\\$(basename "$f")"; done
done
mkdir -p 'C:\BradeRo\Temp\' 'C:\BradeRo\FaultyFiles\'
exec mono ../ZalsaTor/src/bin/Debug/net48/ZalsaTor.exe "$@"
