#!/usr/bin/env bash
# Registers the PDF viewer stand-in for the program through Mono's registry, the way an installed
# viewer registers itself on Windows: the default value of
# HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\App Paths\AcroRd32.exe is the
# viewer's full path. Mono keeps HKEY_LOCAL_MACHINE in $MONO_REGISTRY_PATH/LocalMachine, one folder
# per key (names in lower case) with the key's values in values.xml.
#   rejestruj.sh BINDIR   writes BINDIR/Rejestr for BINDIR/PodgladPdf.exe and prints that folder;
#   the caller exports it as MONO_REGISTRY_PATH before starting mono.
set -euo pipefail
bin=$(cd "$1" && pwd)
klucz="$bin/Rejestr/LocalMachine/software/microsoft/windows/currentversion/app paths/acrord32.exe"
mkdir -p "$klucz"
printf '<values>\n<value name="" type="string">%s</value>\n</values>\n' "$bin/PodgladPdf.exe" > "$klucz/values.xml"
echo "$bin/Rejestr"
