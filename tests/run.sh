#!/usr/bin/env bash
# Builds everything, starts the hosts on 127.0.0.1 (tests/hosts), runs the tests under Xvfb and
# stops the hosts. Prints "N passed, N failed" and exits with the test runner's code. Run as root.
set -e
cd "$(dirname "$0")/.."
for project in tests/Tests.vbproj stubs/UsageLogReceiver/UsageLogReceiver.vbproj 001_dalnonex/example/Example.vbproj; do
    dotnet build "$project" -nologo -v q
done
runner=${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe
hosts=$(mktemp -d)
trap 'tests/hosts/stop.sh "$hosts"' EXIT
tests/hosts/start.sh "$hosts"

# The tests keep their settings and saved log in a home of their own.
export HOME="$hosts/home-tests" XDG_DATA_HOME="$hosts/home-tests/.local/share" HOSTS_DIR="$hosts" MONO_IOMAP=all
mkdir -p "$HOME"
set +e
xvfb-run -a mono "$runner" tests/bin/Debug/net48/Tests.dll -parallel none | tee "$hosts/xunit.out"
rc=${PIPESTATUS[0]}
summary=$(grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*, Skipped: [0-9]*' "$hosts/xunit.out" | tr -dc '0-9 ')
read -r total errors failed skipped <<< "$summary"
echo "$((${total:-0} - ${errors:-0} - ${failed:-0} - ${skipped:-0})) passed, $((${errors:-0} + ${failed:-0})) failed"
exit $rc
