#!/bin/bash
# Builds everything and runs all tests under Xvfb: bash test.sh
source "$(dirname "$0")/stubs/env.sh" || exit 1
cd "$root" && dotnet build Toolset.slnx -nologo -v q && xvfb-run -a dotnet test Toolset.slnx --no-build -nologo
