#!/usr/bin/env bash
# Runs ActiveAPI against both stand-ins on this machine: the SiloFunctions stand-in with a new
# database (example.db unless named), the events API stand-in with stubs/EventsAPI/example.json,
# and a ready API row of batch 1 for the example client, with the font stand-in stubs/fonts.conf.
# The program's log is printed here too; Ctrl+C stops it and the stand-ins.
set -euo pipefail
cd "$(dirname "$0")/.."
database=${1:-example.db}
dotnet build src && dotnet build stubs/SiloService && dotnet build stubs/EventsAPI
rm -f "$database"
mono stubs/SiloService/bin/Debug/net48/SiloService.exe "$database" & silo=$!
mono stubs/EventsAPI/bin/Debug/net48/EventsAPI.exe stubs/EventsAPI/example.json & events=$!
trap 'kill $silo $events' EXIT
for _ in $(seq 50); do [ -s "$database" ] && break; sleep 0.2; done
sqlite3 "$database" ".parameter set @client 'Example Security'" ".parameter set @code 'example-client'" \
  ".parameter set @key 'example-key'" ".parameter set @secret 'example-secret'" \
  "INSERT INTO API (Batch, Ready, Done, Client, ClientCode, APIKey, SecretKey) VALUES (1, 1, 0, @client, @code, @key, @secret)"
config=src/bin/Debug/net48/ActiveAPI.exe.config
sed -i '/name="Procedures_SiloService_SiloFunctions"/{n;s#<value>.*</value>#<value>http://localhost:50731/SiloFunctions.asmx</value>#}' "$config"
sed -i '/name="APIServer"/{n;s#<value>.*</value>#<value>http://localhost:50732</value>#}' "$config"
FONTCONFIG_FILE="$PWD/stubs/fonts.conf" MONO_TRACE_LISTENER=Console.Out xvfb-run -a mono src/bin/Debug/net48/ActiveAPI.exe "B=1;0"
