#!/usr/bin/env bash
# Stand-in for the car's data logger, a device that isn't here: it writes loggerData.db in the
# working folder as the logger would, with Debian's sqlite3.
#   logger.sh [-i SECONDS] TITLE LAPS.csv
# Creates loggerData.db from src/loggerData.sql when it is missing, starts a new run (the next
# run_no in sys_id_seq, a t_run_info row with the current date-time and TITLE), then writes each
# line of LAPS.csv (lap_time,rpm_sum,ave_v,ave_c,temp_1,temp_2; empty temperatures are NULL) as
# laps 1, 2, 3 ... of that run, one lap every SECONDS (default 0: all at once).
# The title and the lap values reach SQL through readfile() and .import, never pasted into it.
set -eu
interval=0
if [ "${1:-}" = "-i" ]; then interval=$2; shift 2; fi
title=$1 csv=$2
db=loggerData.db
[ -f "$db" ] || sqlite3 "$db" < "$(dirname "$0")/../src/loggerData.sql"

tmp=$(mktemp -d)
trap 'rm -rf "$tmp"' EXIT
printf '%s' "$title" > "$tmp/title"
{ echo "lap_time,rpm_sum,ave_v,ave_c,temp_1,temp_2"; cat "$csv"; } > "$tmp/laps.csv"
laps=$(grep -c . "$csv")
run="(SELECT value FROM sys_id_seq WHERE id_name = 'run_no')"

{
  echo ".import --csv --schema temp $tmp/laps.csv laps"
  echo "UPDATE sys_id_seq SET value = value + 1 WHERE id_name = 'run_no';"
  echo "INSERT INTO t_run_info VALUES ($run, datetime('now', 'localtime'), CAST(readfile('$tmp/title') AS TEXT), '');"
  for ((lap = 1; lap <= laps; lap++)); do
    sleep "$interval"
    echo "INSERT INTO t_logdata SELECT $run, $lap, lap_time, rpm_sum, ave_v, ave_c, NULLIF(temp_1, ''), NULLIF(temp_2, '') FROM temp.laps WHERE rowid = $lap;"
  done
} | sqlite3 "$db"
