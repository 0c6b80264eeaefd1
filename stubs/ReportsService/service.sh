# Sourced by start.sh and test.sh: starts the report web service stand-in on
# http://localhost:51056/Database.asmx, waits until it answers, and stops it when the script exits.
mono stubs/ReportsService/bin/ReportsService.dll stubs/ReportsService &
service_pid=$!
trap 'kill $service_pid 2>/dev/null || true' EXIT
for _ in $(seq 1 60); do
    curl -s -o /dev/null http://localhost:51056/Database.asmx && break
    sleep 1
done
