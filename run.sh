#!/usr/bin/env bash
# bash run.sh test            installs what is missing, builds and runs the tests
# bash run.sh start [CODES]   builds, puts the stand-ins in place and starts OKGeoETM.exe
set -e
cd "$(dirname "$0")"
export MONO_IOMAP=all

if ! command -v mono >/dev/null || ! command -v xvfb-run >/dev/null || ! command -v xauth >/dev/null; then
  apt-get update
  DEBIAN_FRONTEND=noninteractive apt-get install -y mono-complete xvfb xauth
fi

case "$1" in
test)
  dotnet build tests/OKGeoETM.Tests.vbproj
  xvfb-run -a dotnet test tests/OKGeoETM.Tests.vbproj --no-build
  ;;
start)
  shift
  dotnet build src/OKGeoETM.vbproj
  dotnet build stubs/StandIn.vbproj
  exe=src/bin/Debug/net48
  for name in OK_Estratti.exe OK_ESTRATTI.exe OK_GeoVisualizza.EXE OK_TAFMIS.exe OK_Monografie.exe OK_Misurate.exe OK_GeoMappa.exe OK_SalvaIstantanea; do
    cp stubs/bin/Debug/net48/StandIn.exe "$exe/$name"
  done
  cp stubs/bin/Debug/net48/StandIn.exe /NOTEPAD.EXE
  # The two Pregeo settings that OK_GeoMappa writes, where Mono keeps them, when they are unset.
  reg="$HOME/.mono/registry/CurrentUser/software/vb and vba program settings/ok_geomappa/pregeo"
  if ! grep -qs DrivePregeoProg "$reg/values.xml"; then
    mkdir -p "$reg"
    echo "<values><value name=\"DrivePregeoProg\" type=\"string\">$PWD/stubs</value><value name=\"PregeoSiglaProvDiComp\" type=\"string\">RM</value></values>" > "$reg/values.xml"
  fi
  if [ -n "$DISPLAY" ]; then mono "$exe/OKGeoETM.exe" "$@"; else xvfb-run -a mono "$exe/OKGeoETM.exe" "$@"; fi
  ;;
*)
  echo "usage: bash run.sh test | bash run.sh start [CODES]"; exit 2
  ;;
esac
