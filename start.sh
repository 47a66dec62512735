#!/bin/bash
# Builds the add-in, lays install/ out in the run folder under the Windows names the add-in uses
# (under Mono each is one file name in the working folder), then starts acad.exe, the AutoCAD
# stand-in, there with the add-in.
set -e
cd "$(dirname "$0")"
build=$(dotnet build src/CADCheckerCore.vbproj -nologo -v q 2>&1) || { echo "$build" >&2; exit 1; }
mkdir -p run
for f in $(cd install && find . -type f); do
  name="${f#./}"
  folder='CAD Checker 2024'
  [ "$name" = CADChecker_User_Guide.pdf ] && folder='Cad Checker 2024'
  cp "install/$f" "run/C:\\Program Files\\Telsatra\\$folder\\${name//\//\\}"
done
cd run
exec mono ../stubs/AutoCAD/bin/Debug/net48/acad.exe ../src/bin/Debug/net48/CADCheckerCore.dll
