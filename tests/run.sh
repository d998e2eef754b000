#!/usr/bin/env bash
# The project's test command: installs what a fresh machine lacks (Mono, Xvfb, fonts), builds
# the program, its library and the tests, and runs the tests under Xvfb with xunit's console runner.
set -e
cd "$(dirname "$0")/.."
packages="mono-complete xvfb xauth libgdiplus fonts-wqy-microhei"
if ! dpkg -s $packages > /dev/null 2>&1; then
    sudo=""; [ "$(id -u)" != 0 ] && sudo=sudo
    $sudo apt-get update -qq
    DEBIAN_FRONTEND=noninteractive $sudo apt-get install -y -qq $packages > /dev/null
fi
dotnet build tests/GSE.Tests/GSE.Tests.vbproj -nologo -v q
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
cd tests/GSE.Tests/bin/Debug/net48
xvfb-run -a -s "-screen 0 1400x1000x24" timeout 900 mono "$runner" GSE.Tests.dll -noshadow "$@"
