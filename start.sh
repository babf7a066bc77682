#!/bin/bash
# Starts one program with its stand-ins: bash start.sh NNN [arguments]   (NNN: 001 002 003 004 005 009)
# Every program is run by the toolbox stand-in, as the toolbox main screen would run it.
source "$(dirname "$0")/stubs/env.sh" || exit 1
part=$1
shift
case $part in
    001) project=001_ECASCAN2Calibration/src/ECASCAN2Calibration.vbproj; export J1939DIAG_UNIT="${J1939DIAG_UNIT:-$root/stubs/units/ecas_can2.txt}" ;;
    002) project=002_EBSDiagnostics/src/EBSDiagnostics.vbproj; export J1939DIAG_UDS_UNIT="${J1939DIAG_UDS_UNIT:-ebs}" ;;
    003) project=003_DTCLookup/src/DTCLookup.vbproj ;;
    004) project=004_E8PABS/src/E8PABS.vbproj; export J1939DIAG_UDS_UNIT="${J1939DIAG_UDS_UNIT:-e8}" ;;
    005) project=005_AltaVan/src/AltaVan.vbproj; export J1939DIAG_UDS_UNIT="${J1939DIAG_UDS_UNIT:-altavan}"
         set -- "$(realpath -m "${1:-}");${2:-}" ;;   # one argument: "<PAR file>;<client code>"
    009) project=009_OnGuardNextGen/src/OnGuardNextGen.vbproj; export J1939DIAG_UDS_UNIT="${J1939DIAG_UDS_UNIT:-onguard}" ;;
    *) echo "usage: bash start.sh 001|002|003|004|005|009 [arguments]" >&2; exit 2 ;;
esac
dotnet build "$root/$project" -v q -nologo || exit 1
dir=$(dirname "$root/$project")/bin/Debug/net48
name=$(basename "$project")
exec mono "$bin/programs/Toolbox.exe" "$dir/${name%.*}.exe" "$@"
