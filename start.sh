#!/usr/bin/env bash
# Starts the program under Mono. Its data folders (src/OSCommon.vb reads them from environment variables),
# its registry and the QuickBooks POS stand-in's data file go into one folder of the run: $VELMELOR_DATA,
# else ./run. Arguments are handed to the program (its command line: a file name, /DOWNLOAD, /TIMER).
set -euo pipefail
here="$(cd "$(dirname "$0")" && pwd)"
data="$(mkdir -p "${VELMELOR_DATA:-$PWD/run}" && cd "${VELMELOR_DATA:-$PWD/run}" && pwd)"
export ALLUSERSPROFILE="$data" PUBLIC="$data" ProgramData="$data" APPDATA="$data/AppData" USERPROFILE="$data/User"
export MONO_REGISTRY_PATH="$data/registry" QBPOS_DATA_DIR="$data" MONO_IOMAP=all ProgramFiles="$data/Program Files"
# The installed .NET Framework version, where Windows keeps it (checked at start-up): Mono runs the 4.8 profile.
key="$MONO_REGISTRY_PATH/LocalMachine/software/microsoft/net framework setup/ndp/v4/full"
[ -f "$key/values.xml" ] || { mkdir -p "$key"; echo '<values><value name="Version" type="string">4.8.04084</value></values>' > "$key/values.xml"; }
exe="$here/src/bin/Debug/net48/VelmeLor.exe"
[ -f "$exe" ] || dotnet build "$here/src/VelmeLor.vbproj" -v q -nologo
# The installer's part: the map and SQL files beside the exe go into the working folder's MAPs\ and SQL\,
# where the program reads them (files already there are kept).
prod="$data/Documents/LorveTor/VelmeLor"
for d in MAPs SQL; do mkdir -p "$prod/$d"; cp -n "$(dirname "$exe")/$d/"* "$prod/$d/"; done
if [ -z "${DISPLAY:-}" ]; then run=(xvfb-run -a -s "-screen 0 1400x1000x24"); else run=(); fi
# And the cart downloads' XSLT files into its XMLs\.
mkdir -p "$prod/XMLs"; cp -n "$(dirname "$exe")/XMLs/"* "$prod/XMLs/"
# The Amazon support module's installer puts it into its folder under the program files too.
amz="$ProgramFiles/LorveTor/LorveTor Amazon Support"
mkdir -p "$amz"; cp -n "$(dirname "$exe")/LorveTorAmazonSupportClass.dll" "$amz/"
cd "$(dirname "$exe")"
exec "${run[@]}" mono "$exe" "$@"
