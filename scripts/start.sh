#!/bin/bash
# Starts the program as a user does: first the customer web service stand-in (stubs/CustomerService,
# on 127.0.0.1:58081, which refuses every sign-in), then HagakiSeikyusho.exe under Mono, under Xvfb
# when there is no display. Builds first if the program has not been built.
cd "$(dirname "$0")/.."
BIN=004_HagakiSeikyusho/src/bin/Debug
STUB=stubs/CustomerService/bin/Debug/CustomerService.exe
if [ ! -f "$BIN/HagakiSeikyusho.exe" ] || [ ! -f "$STUB" ]; then
  dotnet build HagakiSeikyusho.slnx -nologo -v q || exit 1
fi
export MONO_IOMAP=all
# A stand-in already answering on the port is used as it is.
if ! (echo > /dev/tcp/127.0.0.1/58081) 2>/dev/null; then
  mono "$STUB" &
  stub=$!
  trap 'kill $stub 2>/dev/null' EXIT
  for i in $(seq 1 50); do (echo > /dev/tcp/127.0.0.1/58081) 2>/dev/null && break; sleep 0.1; done
fi
cd "$BIN"
if [ -z "$DISPLAY" ]; then
  xvfb-run -a mono HagakiSeikyusho.exe "$@"
else
  mono HagakiSeikyusho.exe "$@"
fi
