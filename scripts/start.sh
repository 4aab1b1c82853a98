#!/bin/bash
# Starts PropertyManager: builds it if needed, starts the SQL Server stand-in on data/propertydb.db
# (created from src/Schema.sql with its seed on first use) and the image store stand-in
# (stubs/ImageStore, served by python3's http.server), runs the
# program under Mono on the current DISPLAY, and stops both stand-ins when the program ends.
cd "$(dirname "$0")/.."
exe=src/bin/Debug/net48/PropertyManager.exe
server=stubs/SqlServer/bin/Debug/net48/SqlServer.exe
if [ ! -f "$exe" ] || [ ! -f "$server" ] || [ -n "$(find src stubs -newer "$exe" \( -name '*.vb' -o -name '*.vbproj' -o -name '*.resx' -o -name '*.config' \) | head -1)" ]; then
  dotnet build src/PropertyManager.vbproj -nologo -v q || exit 1
  dotnet build stubs/SqlServer/SqlServer.vbproj -nologo -v q || exit 1
fi
mkdir -p data
port=$(sed -n 's/.*key="DATA_SOURCE" value="[^,]*,\([0-9]*\)".*/\1/p' src/App.config)
mono "$server" --port "$port" --db data/propertydb.db --schema src/Schema.sql > data/sqlserver.log 2>&1 &
sql=$!
for i in $(seq 1 100); do grep -q ready data/sqlserver.log && break; sleep 0.1; done
imgport=$(sed -n 's/.*key="IMAGE_STORE_URL" value="[^"]*:\([0-9]*\)".*/\1/p' src/App.config)
/usr/bin/python3 -m http.server "$imgport" --bind 127.0.0.1 --directory stubs/ImageStore > data/imagestore.log 2>&1 &
img=$!
trap 'kill $sql $img 2>/dev/null' EXIT
# The program runs in data/, which holds the folder that List Property's "Download Image" saves into.
mkdir -p "data/D:/.Net version/SampleProject/bin/Debug/Images"
cd data && MONO_IOMAP=all mono "../$exe"
