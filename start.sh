#!/usr/bin/env bash
# Starts the program from its own folder with its stand-ins (see README).
set -euo pipefail
cd "$(dirname "$0")/src/bin/Debug"
export MONO_IOMAP=all
export EBS_DVB_CARDS="${EBS_DVB_CARDS-Stand-in DVB-S2 card}"
exec mono EasyBlindScan.exe
