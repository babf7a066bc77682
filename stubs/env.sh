# Builds the stand-ins in stubs/ and sets the environment the programs and tests run in.
# Sourced by start.sh and test.sh.
root=$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)
bin="$root/stubs/bin"
mkdir -p "$bin/registry"
export MONO_IOMAP=all
export MONO_REGISTRY_PATH="$bin/registry"
export LD_LIBRARY_PATH="$bin${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"
export DOTNET_CLI_TELEMETRY_OPTOUT=1 DOTNET_NOLOGO=1
# Native stand-ins: each folder stubs/native/<Library> builds lib<Library>.so.
for dir in "$root"/stubs/native/*/; do
    [ -d "$dir" ] || continue
    name=$(basename "$dir")
    gcc -shared -fPIC -O2 -Wall -o "$bin/lib$name.so" "$dir"*.c || return 1
done
dotnet build "$root/stubs/Toolbox/Toolbox.csproj" -v q -nologo || return 1
for program in Adapter_Selection ECAS_CAN2 PABS_J1939 MW_Radar; do
    cp "$bin/programs/Toolbox.exe" "$bin/programs/$program.exe"
done
# The WebBrowser control's HTML engine (stubs/WebBrowserEngine), which Mono loads by name from MONO_PATH.
dotnet build "$root/stubs/WebBrowserEngine/WebBrowserEngine.csproj" -v q -nologo || return 1
export MONO_BROWSER_ENGINE=webkit MONO_PATH="$bin/webbrowser${MONO_PATH:+:$MONO_PATH}"
