# Sourced by tests/run.sh and start.sh: starts the stand-in servers on this machine and stops them
# when the caller exits. SQL_DATA names the folder of the SQL Server stand-in's catalogs.
standins=()
trap 'kill "${standins[@]}" 2>/dev/null || true' EXIT
bekle_port() { for _ in $(seq 100); do (echo > "/dev/tcp/127.0.0.1/$1") 2>/dev/null && return 0; sleep 0.2; done; echo "port $1 did not open" >&2; return 1; }
sql_baslat() {
  dotnet stubs/SqlServer/bin/Debug/net10.0/SqlServer.dll 1433 sa 'SyvaNix.2026' "${SQL_DATA:-stubs/SqlServer/data}" db/Obredex.sql &
  standins+=($!)
  bekle_port 1433
}
okc_baslat() {
  dotnet stubs/OkcCihaz/bin/Debug/net10.0/OkcCihaz.dll 4444 &
  standins+=($!)
  bekle_port 4444
}
