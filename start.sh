#!/bin/sh
# Builds the program into an install folder (its path all lowercase: the program lowercases the paths it
# reads), puts the stand-in there as DaldeRel.exe and DaldeRelInfo.exe, writes ftd.ssi when it is missing,
# and starts the program from that folder.   Usage: sh start.sh USERID [FOLDER]
set -e
dir=${2:-/tmp/dalderel}
stubs=$(cd "$(dirname "$0")/stubs" && pwd)
dotnet build "$(dirname "$0")/src/WindowsApplication1.vbproj" -o "$dir"
cp "$stubs/dalderel-program" "$dir/DaldeRel.exe"
cp "$stubs/dalderel-program" "$dir/DaldeRelInfo.exe"
[ -f "$dir/ftd.ssi" ] || printf '%s\n%s\n' "$dir" "$1" > "$dir/ftd.ssi"
cd "$dir"
MONO_IOMAP=all exec mono WindowsApplication1.exe
