#!/usr/bin/env bash
# Builds the program, its stand-ins and the tests, then runs the tests under Mono in Xvfb,
# with Mono's registry (HOME for HKEY_CURRENT_USER, MONO_REGISTRY_PATH for the rest) in a
# scratch folder.
set -euo pipefail
cd "$(dirname "$0")/.."
dotnet build tests/App.Tests/App.Tests.vbproj -nologo -v q
# The runner sits beside the tests, so that Application.StartupPath is the folder that holds
# the program and its External_Modules, as it is when the program runs.
bin=tests/App.Tests/bin/Debug/net48
cp "${NUGET_PACKAGES:-$HOME/.nuget/packages}"/xunit.runner.console/2.9.3/tools/net48/* "$bin"
scratch=$(mktemp -d)
mkdir -p "$scratch/home" "$scratch/registry"
HOME="$scratch/home" MONO_REGISTRY_PATH="$scratch/registry" MONO_IOMAP=all \
  xvfb-run -a -s "-screen 0 1280x1024x24" mono "$bin/xunit.console.exe" "$bin/App.Tests.dll" -noshadow -parallel none -appdomains denied
