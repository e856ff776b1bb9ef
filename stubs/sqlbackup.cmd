#!/bin/sh
# Stand-in for the site's sqlbackup.cmd (the SQL Server backup batch that Datei > Tools >
# Datenbank-Sicherung erstellen starts with Shell(Application.StartupPath + "\sqlbackup.cmd")).
# It dumps the demo database dpm with pg_dump into the temp folder: ${TMPDIR:-/tmp}/dpm_<date>.backup.
PGPASSWORD=dpm pg_dump -h localhost -p 5432 -U dpm -Fc -f "${TMPDIR:-/tmp}/dpm_$(date +%Y%m%d_%H%M%S).backup" dpm
