#!/bin/sh
# Stand-in update site for the online update (Upgrade.vb). Served on loopback only, e.g.
#   python3 -m http.server --bind 127.0.0.1 8765 --directory stubs/UpdateSite
# with the program's UpdateSite setting set to http://127.0.0.1:8765.
#   newpro/download/auto_update/Pmupdate.txt  line 2 "Version = x.y.z.w": the program version on offer
#   newpro/download/auto_update/upgder.txt    line 2 "Version = x.y.z.w": the updater version on offer
#   newpro/download/auto_update/upg8.zip      the updater on offer, made by this script
# (the .txt files keep CRLF line ends: Upgrade.vb splits them at the CR).
# This script builds the PmUpgrader stand-in with the version upgder.txt names and packs it into upg8.zip.
set -e
cd "$(dirname "$0")"
dir=newpro/download/auto_update
ver=$(sed -n 2p $dir/upgder.txt | tr -d '\r' | sed 's/^Version = //')
tmp=$(mktemp -d)
dotnet build ../Programs/PmUpgrader/PmUpgrader.vbproj -nologo -v q -p:FileVersion="$ver" \
  -p:IntermediateOutputPath="$tmp/obj/" -o "$tmp/bin" >/dev/null
python3 -m zipfile -c $dir/upg8.zip "$tmp/bin/PmUpgrader.exe"
rm -rf "$tmp"
echo "$dir/upg8.zip: PmUpgrader.exe $ver"
