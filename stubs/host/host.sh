#!/usr/bin/env bash
# Stand-in for the clinic's host program (not the real one): the toolbar only checks that a
# process of the host's name runs (Process.GetProcessesByName matches the executable's file
# name), so this runs a copy of sleep under that name until this script gets TERM or INT.
# Usage: stubs/host/host.sh [NAME]   (NAME: MEDServer, or NextDrCloud with NextDrCloud_CONFIG.INI)
NAME=${1:-MEDServer}
DIR=$(mktemp -d)
cp "$(command -v sleep)" "$DIR/$NAME"
"$DIR/$NAME" infinity &
CHILD=$!
trap 'kill $CHILD 2>/dev/null; wait $CHILD; rm -rf "$DIR"; exit 0' TERM INT
wait $CHILD
