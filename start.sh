#!/usr/bin/env bash
# Starts QuataVel on the current display: builds it when needed, creates each missing data file
# from its script in src/data where the program reads it, then runs it under Mono.
set -e
here=$(cd "$(dirname "$0")" && pwd)
create() {
    [ -f "$1" ] && return
    mkdir -p "$(dirname "$1")"
    sqlite3 "$1" < "$here/src/data/$2"
}
create /FGSsoftware/POS/Restaurant.Rdb restaurant.sql
create /FGSsoftware/POS/Container.Rdb container.sql
create /FGSsoftware/Common/FGSlang.dll fgslang.sql
create /FGSsoftware/POS/config/FGSprint.dll fgsprint.sql
create /WinRes/pfsr.dll pfsr.sql
exe="$here/src/bin/Debug/net48/QuataVel.exe"
[ -f "$exe" ] || dotnet build "$here/src/QuataVel.vbproj"
cd "$here"
export MONO_IOMAP=all
exec mono "$exe"
