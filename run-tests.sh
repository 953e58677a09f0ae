#!/usr/bin/env bash
# Builds every part, then runs all tests under Mono on a virtual X display (Xvfb).
# Exits non-zero when the build or a test fails.
set -euo pipefail
cd "$(dirname "$0")"
dotnet build MillingMachineTools.slnx -nologo -v quiet -clp:ErrorsOnly
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe"
export MONO_IOMAP=all
# ScanKeys' tests open a socat pseudo-terminal as the serial line (see stubs/ptyserial).
export LD_PRELOAD="$PWD/003_ScanKeys/tests/bin/Debug/net48/libptyserial.so"
xvfb-run -a -s "-screen 0 1280x1024x24" mono "$runner" \
    001_HardwareTester/tests/bin/Debug/net48/HardwareTester.Tests.dll \
    002_LogViewer/tests/bin/Debug/net48/LogViewer.Tests.dll \
    003_ScanKeys/tests/bin/Debug/net48/ScanKeys.Tests.dll \
    -parallel none -noshadow "$@"
