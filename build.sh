#!/usr/bin/env bash
# Restores and builds every part (net48) into the app folder app/ and the tests.
set -e
cd "$(dirname "$0")"
dotnet build jpco.sln -nologo -v q
