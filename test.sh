#!/usr/bin/env bash
# Builds both parts, the VB example and the tests, then runs the tests under Mono in Xvfb.
# Installs the Debian packages it needs first (as root). Ends on a line "N passed, N failed".
set -euo pipefail
cd "$(dirname "$0")"
missing=""
for package in mono-devel libmono-system-windows-forms4.0-cil xvfb xauth socat espeak-ng; do
  dpkg -s "$package" >/dev/null 2>&1 || missing="$missing $package"
done
if [ -n "$missing" ]; then
  apt-get update -qq
  DEBIAN_FRONTEND=noninteractive apt-get install -y -qq $missing >/dev/null
fi

for project in examples/App.Example/App.Example.vbproj tests/App.Tests/App.Tests.vbproj tests/lock.Tests/lock.Tests.csproj; do
  dotnet build "$project" -nologo -v q
done

# The runner goes beside each test assembly: the program's config and message.wav live there.
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472"
export PATH="$PWD/stubs/bin:$PATH"
# The tests save their settings (user.config) under a HOME of their own, not the caller's.
home=$(mktemp -d)
trap 'rm -rf "$home"' EXIT
status=0
: > tests/results.txt
for tests in tests/App.Tests/bin/Debug/net48/App.Tests.dll tests/lock.Tests/bin/Debug/net48/lock.Tests.dll; do
  folder=$(dirname "$tests")
  cp "$runner"/* "$folder"/
  HOME="$home" xvfb-run -a -s "-screen 0 1280x1024x24" mono "$folder/xunit.console.exe" "$tests" -noappdomain -parallel none 2>&1 \
    | grep -v '^ALSA lib' | tee -a tests/results.txt || status=1
done
grep -o 'Total: [0-9]*, Errors: [0-9]*, Failed: [0-9]*' tests/results.txt \
  | awk -F'[:,] *' '{ total += $2; failed += $4 + $6 } END { print total - failed " passed, " failed + 0 " failed"; exit (failed > 0) }' || status=1
exit $status
