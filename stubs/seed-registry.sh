#!/bin/sh
# Seeds Mono's registry in the folder named by MONO_REGISTRY_PATH with what the launcher reads from the
# Windows registry: the default browser (HKCR\http\shell\open\command) and two App Paths entries, each
# one of the browser stand-ins in stubs/browser.
set -e
: "${MONO_REGISTRY_PATH:?MONO_REGISTRY_PATH names the registry folder}"
browsers=$(cd "$(dirname "$0")/browser" && pwd)
value() {
    mkdir -p "$MONO_REGISTRY_PATH/$1"
    printf '<values><value name="" type="string">%s</value></values>\n' "$2" | sed 's/&/\&amp;/g' > "$MONO_REGISTRY_PATH/$1/values.xml"
}
value ClassesRoot/http/shell/open/command "\"$browsers/firefox.exe\" \"%1\""
apps="LocalMachine/software/microsoft/windows/currentversion/app paths"
value "$apps/chrome.exe" "\"$browsers/chrome.exe\""
value "$apps/msedge.exe" "$browsers/msedge.exe"
