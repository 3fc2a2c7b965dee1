#!/usr/bin/env bash
# STAND-IN for the installer and the simulator: lays out on this machine what they would have left,
# so that the suite's programs can run here (under Mono, with MONO_IOMAP=all).
#   - an install folder made from the build output: $ROOT/DraroFen holds XEngine.exe and its
#     libraries, WMM.COF, Airports.dat, Modules/ (ASX.DLL alone, in the case XUninstall asks for) and
#     ASX/ (DownloadStations.dat)
#   - a simulator folder $ROOT/FSX: weather/wxmapping.BIN written from stations.txt, Gauges/,
#     SimObjects/ with a few aircraft panels, an fsx.exe placeholder
#   - the simulator's application-data folder (~/.config/Microsoft/FSX: wxstationlist.BIN, fsx.CFG),
#     XEngine's log folder and ASX's folder (DefaultOptions.cfg pointed at metars.txt here)
#   - the registry values the installer writes (Mono keeps them under ~/.mono/registry and
#     /etc/mono/registry), with paths written the Windows way, as the code appends to them.
# ROOT is $XENGINE_STANDIN, or ~/XEngineStandIn.
set -euo pipefail
here=$(cd "$(dirname "$0")" && pwd)
top=$(cd "$here/../.." && pwd)
ROOT=${XENGINE_STANDIN:-$HOME/XEngineStandIn}
APPDATA=${XDG_CONFIG_HOME:-$HOME/.config}

dotnet build "$top/XEngineSuite.slnx" -v quiet -nologo >/dev/null

win() { echo "$1" | tr '/' '\\'; }
# reg HIVE_DIR KEY NAME=VALUE...: writes one key's values as Mono keeps them.
reg() {
  local dir="$1/$(echo "$2" | tr 'A-Z\\' 'a-z/')"; shift 2
  mkdir -p "$dir"
  { echo "<values>"; for kv in "$@"; do echo "<value name=\"${kv%%=*}\" type=\"string\">${kv#*=}</value>"; done; echo "</values>"; } > "$dir/values.xml"
}

rm -rf "$ROOT"
DF="$ROOT/DraroFen"; FS="$ROOT/FSX"; FSDATA="$APPDATA/Microsoft/FSX"
mkdir -p "$DF/Modules" "$DF/ASX" "$FS/weather" "$FS/Gauges" "$FS/SimObjects/Airplanes" "$FS/SimObjects/Rotorcraft" "$FSDATA" \
         "$APPDATA/DraroFen/XEngine/ASX" "$HOME/Desktop"
cp -r "$top/XEngine/bin/Debug/net48/." "$DF/"
cp "$top/ASX/bin/Debug/net48/ASX.dll" "$DF/Modules/ASX.DLL"
cp -n "$top/ASX/bin/Debug/net48/"*.dll "$DF/" && rm "$DF/ASX.dll"
cp "$here/DownloadStations.dat" "$DF/ASX/"

# The simulator's station database: 4 ID bytes, latitude, longitude, elevation as singles, a name.
python3 - "$here/stations.txt" "$FS/weather/wxmapping.BIN" <<'PY'
import struct, sys
out = open(sys.argv[2], 'wb')
for line in open(sys.argv[1]):
    if line.startswith('#') or not line.strip(): continue
    icao, lat, lon, elev, name = line.split(None, 4)
    name = name.strip().encode('ascii')
    out.write(icao.ljust(4).encode('ascii') + struct.pack('<fff', float(lat), float(lon), float(elev)) + bytes([len(name)]) + name)
PY
# The code asks for both spellings.
ln -s wxmapping.BIN "$FS/weather/wxmapping.bin"
ln -s weather "$FS/Weather"
: > "$FS/fsx.exe"
for plane in C172 B737 Baron; do
  mkdir -p "$FS/SimObjects/Airplanes/$plane/panel"
  cp "$here/panels/panel.cfg" "$FS/SimObjects/Airplanes/$plane/panel/panel.cfg"
done
mv "$FS/SimObjects/Airplanes/C172/panel" "$FS/SimObjects/Airplanes/C172/Panel"
ln -s panel.cfg "$FS/SimObjects/Airplanes/C172/Panel/Panel.cfg"
mkdir -p "$FS/SimObjects/Rotorcraft/R22/panel"
cp "$here/panels/panel.cfg" "$FS/SimObjects/Rotorcraft/R22/panel/panel.cfg"
cp "$FS/weather/wxmapping.BIN" "$FSDATA/wxstationlist.BIN"
ln -sf wxstationlist.BIN "$FSDATA/wxstationlist.bin"
printf '[Main]\nUser Objects=Airplane, Helicopter\n' > "$FSDATA/fsx.CFG"
sed "s#^WeatherURL=.*#WeatherURL=file://$here/metars.txt#" "$top/ASX/DefaultOptions.cfg" > "$APPDATA/DraroFen/XEngine/ASX/DefaultOptions.cfg"
rm -f "$APPDATA/DraroFen/XEngine/ASX/ASX.cfg"

HKCU="$HOME/.mono/registry/CurrentUser"; HKLM="/etc/mono/registry/LocalMachine"
rm -rf "$HKCU/software/drarofen"
reg "$HKCU" 'Software\DraroFen\XEngine' "Install_Path=$(win "$DF")" "FSPath=$(win "$FS")" "AppDataPath=$(win "$FSDATA")"
reg "$HKCU" 'Software\DraroFen\XEngine\Modules' "ASX=$(win "$DF/Modules/ASX.DLL")"
reg "$HKCU" 'Software\DraroFen\ASX' "Install_Path=$(win "$DF/ASX/")"
reg "$HKLM" 'Software\Microsoft\Microsoft Games\Flight Simulator\10.0' "SetupPath=$(win "$FS/")"
echo "Stand-in installation laid out in $ROOT"
