#!/usr/bin/env bash
# Starts the program from its own folder with its stand-ins (see README).
set -euo pipefail
cd "$(dirname "$0")/src/bin/Debug"
export MONO_IOMAP=all
export EBS_DVB_CARDS="${EBS_DVB_CARDS-Stand-in DVB-S2 card}"
port="${SATFEEDS_PORT:-8088}"
mono SatFeeds.exe "$port" > satfeeds.log 2>&1 &
satfeeds=$!
trap 'kill $satfeeds' EXIT
export http_proxy="http://127.0.0.1:$port"
mono EasyBlindScan.exe
