#!/usr/bin/env bash
# Builds and starts VellaLix under Mono with its stand-ins: the vendor's server (stubs/Vendor) on
# 127.0.0.1, which the program reaches through http_proxy, and IEXPLORE.EXE and EXPLORER.EXE from
# stubs/bin, first on PATH.
set -euo pipefail
cd "$(dirname "$0")/.."
for p in src stubs/Programs stubs/Vendor; do dotnet build "$p" -nologo -v q; done
port=${VENDOR_PORT:-8080}
mono stubs/Vendor/bin/Debug/net48/Vendor.exe "$port" & vendor=$!
trap 'kill $vendor' EXIT
for i in $(seq 50); do (exec 3<> "/dev/tcp/127.0.0.1/$port") 2>/dev/null && break; sleep 0.1; done
PATH="$PWD/stubs/bin:$PATH" http_proxy="http://127.0.0.1:$port/" MONO_IOMAP=all mono src/bin/Debug/net48/VellaLix.exe
