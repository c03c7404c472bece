#!/usr/bin/env bash
# Builds PhotoShield and starts it with its stand-ins (see README).
set -e
cd "$(dirname "$0")"
dotnet build PhotoShield/PhotoShield.vbproj -nologo -v q
exec stubs/env.sh mono PhotoShield/bin/Debug/net48/PhotoShield.exe "$@"
