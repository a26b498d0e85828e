#!/usr/bin/env bash
# Starts the program with its stand-ins from stubs/ (see README): the browser engine, the version
# and upload server on 127.0.0.1, and the opener under the names of the updater, the Windows shell
# and the web browser, which logs what it is asked to open to opened.log beside this script.
# Uses $DISPLAY, or Xvfb when none is set. VERSION_FILE picks the version file the server answers.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
port=${PORT:-8765}
for project in src stubs/mono-webkit stubs/webserver stubs/opener; do
    dotnet build -v q --nologo "$here/$project" > /dev/null
done
# A file named by a relative path is found from the folder start.sh was called in.
files=()
for file in "$@"; do files+=("$(realpath -m -- "$file")"); done
run=$(mktemp -d)
cp -r "$here/src/bin/Debug/net48/." "$run/"
sed -i -e "s#http://versions.example/#http://127.0.0.1:$port/#" -e "s#https://www.uploadhub.example/#http://127.0.0.1:$port/#" "$run/4eClassCreator.exe.config"
opener=$here/stubs/opener/bin/Debug/net48/opener.exe
chmod +x "$opener"
for name in Launcher.exe cmd xdg-open; do ln -s "$opener" "$run/$name"; done
mkdir "$run/store"
echo "Uploaded classes are stored in $run/store"
mono "$here/stubs/webserver/bin/Debug/net48/webserver.exe" "$port" "${VERSION_FILE:-$here/stubs/webserver/version.txt}" "$here/stubs/webserver/users.txt" "$run/store" &
trap "kill $!" EXIT
cd "$run"
export MONO_IOMAP=all MONO_BROWSER_ENGINE=webkit MONO_PATH=$here/stubs/mono-webkit/bin/Debug/net48 OPENER_LOG=$here/opened.log PATH=$run:$PATH
if [ -n "${DISPLAY:-}" ]; then
    mono 4eClassCreator.exe "${files[@]}"
else
    xvfb-run -a -s "-screen 0 1280x1024x24" mono 4eClassCreator.exe "${files[@]}"
fi
