#!/usr/bin/env bash
# Builds the program and its tests, then runs every test under Mono and Xvfb as a new install:
# HOME and MONO_REGISTRY_PATH point at a fresh temporary folder for this run.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/ImageResizer.Tests.vbproj -nologo -v q
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
run=$(mktemp -d)
HOME=$run MONO_REGISTRY_PATH=$run/registry MONO_IOMAP=all xvfb-run -a \
  mono "$runner" tests/bin/Debug/net48/ImageResizer.Tests.dll -parallel none -noshadow
