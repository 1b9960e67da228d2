#!/usr/bin/env bash
# Starts MeldeRio from its build output (src/bin/Debug/net48): for the remote database the Firebird
# server and its MELDERIO login, the database from Data/Schema.sql when it is missing, the root's
# Start.xms when it is missing, then the program.
set -euo pipefail
cd "$(dirname "$0")/src/bin/Debug/net48"

cfg() { sed -n "s/.*<Key Name=\"$1\" Value=\"\([^\"]*\)\".*/\1/p" AppConfig.nini.xml | head -1; }
cs=$(cfg Connectionstring)
user=$(sed -n 's/.*User=\([^;]*\).*/\1/p' <<<"$cs"); pass=$(sed -n 's/.*Password=\([^;]*\).*/\1/p' <<<"$cs")
# The database is made by SYSDBA; the program's login works in it through the RDB$ADMIN role.
create_db() { { echo "CREATE DATABASE '$1' DEFAULT CHARACTER SET UTF8;"; cat Data/Schema.sql
                echo "GRANT RDB\$ADMIN TO USER $user; COMMIT;"; } | isql-fb -q -b; }

if [ "$(cfg DatabaseLocation)" = local ]; then
  # Embedded engine (libfbclient.so.2 with the Engine12 plugin): no server, no password.
  [ -f Data/Database.fdb ] || ISC_USER=SYSDBA create_db "$PWD/Data/Database.fdb"
else
  pidof firebird >/dev/null || /etc/init.d/firebird3.0 start
  set -a; . /etc/firebird/3.0/SYSDBA.password; set +a   # ISC_USER, ISC_PASSWORD
  for _ in 1 2 3 4 5 6 7 8 9 10; do gsec -display >/dev/null 2>&1 && break; sleep 1; done
  [ -n "$(gsec -display "$user")" ] || gsec -add "$user" -pw "$pass" -admin yes
  db="$(cfg DatabaseHost):$(cfg DatabaseRemotePath)"
  echo "QUIT;" | isql-fb -q "$db" >/dev/null 2>&1 || create_db "$db"
  unset ISC_USER ISC_PASSWORD
  # The server (user firebird) writes the .fbk itself: the manual backup into the all-users data
  # folder (Mono: /usr/share/<Company>/<Product>/<Version>, for MeldeRio.exe without assembly
  # info MeldeRio/MeldeRio/0.0.0.0), the automatic one into Backup beside the database.
  install -d -g firebird -m 775 /usr/share/MeldeRio/MeldeRio/0.0.0.0 "$(dirname "$(cfg DatabaseRemotePath)")/Backup"
fi

# The install's root (the parent folder) names the program; CheckUpdate reads it at the start.
[ -f ../Start.xms ] || echo '<?xml version="1.0" encoding="utf-8"?><root><Run><Directory EXEPath="net48" EXEFilename="MeldeRio.exe"/></Run><Update><NewVersion Flag="False"/></Update></root>' >../Start.xms

run=(); [ -n "${DISPLAY:-}" ] || run=(xvfb-run -a)
MONO_IOMAP=all exec "${run[@]}" mono MeldeRio.exe "$@"
