#!/usr/bin/env bash
# Builds and starts the reader on a copy of the sample install folder (stubs/sample), with the update
# server (a static file server over stubs/updates) on 127.0.0.1:8765. Runs under Xvfb when no
# display is set.
set -e
root=$(cd "$(dirname "$0")" && pwd)
dotnet build "$root/src/prjBrilanor.vbproj" -nologo -v q
bin=$root/src/bin/Debug/net48
# A user's install folder, made once from the sample; the program writes its User_data there.
install=${TMPDIR:-/tmp}/prjBrilanor-install/
if [ ! -d "$install" ]; then
    cp -r "$root/stubs/sample" "$install"
    # Images are kept as base64 text in the repository.
    for cover in "$install"Content/*.base64; do base64 -d "$cover" > "${cover%.base64}"; done
fi
sed "s|<value>C:.Zalnovel.</value>|<value>$install</value>|; s|http://updates.example/|http://127.0.0.1:8765/|" "$root/src/app.config" > "$bin/prjBrilanor.exe.config"
python3 -m http.server 8765 --bind 127.0.0.1 --directory "$root/stubs/updates" >/dev/null 2>&1 &
server=$!
trap 'kill $server' EXIT
# Topics name their neighbours relative to the install folder, as on the machines the books
# were made for.
cd "$install"
export MONO_BROWSER_ENGINE=webkit
if [ -n "$DISPLAY" ]; then
    mono "$bin/prjBrilanor.exe"
else
    xvfb-run -a -s "-screen 0 1280x1024x24" mono "$bin/prjBrilanor.exe"
fi
