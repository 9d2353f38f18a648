#!/usr/bin/env bash
# Builds and starts the program under Mono. Where the data folder has no ScanningPortal.xml, the
# one from stubs/ (reader at 127.0.0.1) is put there first. Event log entries land in eventlog/
# of the data folder.
set -e
cd "$(dirname "$0")"
data="${XDG_DATA_HOME:-$HOME/.local/share}/CabineTrack.Syritec.ScanningPortal"
mkdir -p "$data"
[ -f "$data/ScanningPortal.xml" ] || cp stubs/ScanningPortal.xml "$data/"
dotnet build src -v q -nologo
export MONO_IOMAP=all MONO_EVENTLOG_TYPE="local:$data/eventlog"
exec mono src/bin/Debug/net48/Syritec.ScanningPortal.exe
