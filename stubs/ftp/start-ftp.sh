#!/usr/bin/env bash
# Starts Debian's vsftpd (vsftpd.conf beside this script) on 127.0.0.1 in the foreground, serving a folder to
# anonymous users (user anonymous or ftp, any password), read-only, in passive and active mode.
# Usage: stubs/ftp/start-ftp.sh [PORT] [FOLDER]   (default 2121 and stubs/data/ftp). vsftpd wants its config
# file owned by the user who starts it (as a checkout is).
set -euo pipefail
here="$(cd "$(dirname "$0")" && pwd)"
folder="$(cd "${2:-$here/../data/ftp}" && pwd)"
PATH="$PATH:/usr/sbin"
exec vsftpd "$here/vsftpd.conf" -olisten_port="${1:-2121}" -oanon_root="$folder"
