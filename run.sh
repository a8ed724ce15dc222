#!/bin/sh
# Starts iTunes Duplicates with its stand-ins: ./run.sh LIBRARY_FILE [LYRICS_FOLDER]
# LIBRARY_FILE is the iTunes stand-in's library; LYRICS_FOLDER holds "Artist - Title.txt" files for
# the lyrics site stand-in. Set ITUNES_PLAYING to a track's Location to have iTunes "play" it.
set -e
here=$(cd "$(dirname "$0")" && pwd)
for project in src stubs/genpuid stubs/lyrics; do dotnet build -v q -nologo "$here/$project" >/dev/null; done
sh "$here/stubs/printer.sh" || echo "No printer: printing will fail."
lyrics=${2:-$(dirname "$1")/lyrics}
mkdir -p "$lyrics"
mono "$here/stubs/lyrics/bin/Debug/net48/lyrics.exe" 8765 "$lyrics" &
site=$!
trap 'kill $site 2>/dev/null' EXIT
ITUNES_LIBRARY=$(realpath "$1") MONO_IOMAP=all http_proxy=http://127.0.0.1:8765 PATH="$here/stubs/genpuid:$PATH" \
  mono "$here/src/bin/Debug/net48/iTunesDuplicates.exe"
