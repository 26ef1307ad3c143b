#!/usr/bin/env bash
# Installs what is missing, builds, and serves the Sclero patient record page on http://127.0.0.1:8080/
# with the sample patients. Run it again to restart.
set -e
. "$(dirname "$0")/tools/site.sh"
RUN=/tmp/sclero-start
install_and_build
stop_site "$RUN"
start_db "$RUN" 54320
psql -h 127.0.0.1 -p 54320 -U postgres -d sclero -q -v ON_ERROR_STOP=1 \
    -c "CREATE TEMP TABLE sample (LIKE mrd_patient)" \
    -c "\\copy sample FROM '$ROOT/src/App_Data/patients.csv' WITH (FORMAT csv, HEADER true)" \
    -c "INSERT INTO mrd_patient SELECT * FROM sample ON CONFLICT DO NOTHING"
start_web "$ROOT/src" "$RUN" 9000 8080
echo "Main menu: http://127.0.0.1:8080/EMR/ScleroPatientRecord.aspx?CallFrom=MainMenu"
echo "Visit:     http://127.0.0.1:8080/EMR/ScleroPatientRecord.aspx?CallFrom=OPD&Pt_No=SCH1001&VisitNo=1&VisitDate=$(date +%d/%m/%Y)&DoCode=D01"
