#!/bin/sh
# Builds the tests into an all-lowercase folder (the program lowercases the paths it reads)
# and runs them there, so that the tests' Application.StartupPath is that folder.
set -e
out=/tmp/dalderel-tests
rm -rf "$out"
dotnet build "$(dirname "$0")/Tests.vbproj" -o "$out"
cd "$out"
MONO_IOMAP=all mono xunit.console.exe Tests.dll -noappdomain -parallel none
