#!/bin/bash
# Builds everything and runs all tests under Xvfb: bash test.sh
# The test projects run one after another: several of them set the same registry values.
source "$(dirname "$0")/stubs/env.sh" || exit 1
cd "$root" && dotnet build Toolset.slnx -nologo -v q || exit 1
xvfb-run -a dotnet test Toolset.slnx --no-build -nologo -m:1 2>&1 | tee "$bin/test.log"
status=${PIPESTATUS[0]}
awk '/^(Passed|Failed)!/ { gsub(",", ""); for (i = 1; i < NF; i++) { if ($i == "Passed:") p += $(i + 1); if ($i == "Failed:") f += $(i + 1) } }
     END { print "tests: " p + 0 " passed, " f + 0 " failed" }' "$bin/test.log"
exit $status
