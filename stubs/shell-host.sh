#!/bin/bash
# Lays out the stand-in Windows shell: puts "Show Desktop.scf" where Mono runs the program's fixed
# C:\Documents and Settings\... path, and makes the appdata folder given as $1 with Microsoft/Internet Explorer/.
set -e
quicklaunch="/Documents and Settings/Default User/Application Data/Microsoft/Internet Explorer/Quick Launch"
mkdir -p "$quicklaunch" "$1/Microsoft/Internet Explorer"
install -m 755 "$(dirname "$0")/Show Desktop.scf" "$quicklaunch/"
