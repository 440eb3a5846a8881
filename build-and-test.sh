#!/usr/bin/env bash
# Builds the editor, dds2gtf and the stand-ins, then runs both test suites under Mono and Xvfb.
# Installs first what a new machine lacks.
set -eu
cd "$(dirname "$0")"
if ! command -v mono >/dev/null || ! command -v xvfb-run >/dev/null; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y mono-complete xvfb
fi
# The editor starts dds2gtf by a Windows path, beside which Mono looks for no config:
# Mono's folder of per-assembly configs serves the same map.
install -D -m 644 stubs/dds2gtf.exe.config /etc/mono/assemblies/dds2gtf/dds2gtf.config

dotnet build dds2gtf/tests/Dds2gtf.Tests.csproj
dotnet build DynamicThemeCreatorV2/tests/DynamicThemeCreatorV2.Tests.vbproj

packages=$(dotnet nuget locals global-packages --list | sed 's/^global-packages: //')
log=$(mktemp)
set +e
MONO_IOMAP=all xvfb-run -a mono "$packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" \
    dds2gtf/tests/bin/Debug/net48/Dds2gtf.Tests.dll \
    DynamicThemeCreatorV2/tests/bin/Debug/net48/DynamicThemeCreatorV2.Tests.dll \
    -noshadow -parallel none 2>&1 | tee "$log"
status=${PIPESTATUS[0]}
awk '/Total: / { for (i = 1; i <= NF; i++) { if ($i == "Total:") t += $(i + 1); if ($i == "Failed:" || $i == "Errors:") f += $(i + 1) } }
     END { printf "%d passed, %d failed\n", t - f, f }' "$log"
rm -f "$log"
exit "$status"
