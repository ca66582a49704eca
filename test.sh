#!/bin/bash
# Builds everything, then runs every test assembly under Mono and Xvfb, each with a fresh HOME,
# registry and Windows folder; ends with 'N passed, N failed' and fails when a test fails.
cd "$(dirname "$0")"
[ "$1" = --built ] || ./build.sh || exit 1
# One X server for all assemblies: xvfb-run does not wait for its server to end, so a server per
# assembly can race the last one's shutdown and leave the next without a display.
[ -n "$TESTS_UNDER_XVFB" ] || TESTS_UNDER_XVFB=1 exec xvfb-run -a "$0" --built
runner="${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net472/xunit.console.exe"
passed=0; failed=0; status=0
for dll in bin/*.Tests/*.Tests.dll; do
    fresh=$(mktemp -d)
    mkdir -p "$fresh/home" "$fresh/registry"
    cp -r bin/windows "$fresh/windows"
    HOME="$fresh/home" MONO_REGISTRY_PATH="$fresh/registry" WINDIR="$fresh/windows" \
        bash -c ". stubs/env.sh && mono '$runner' '$dll' -parallel none -noshadow -xml '$fresh/result.xml'" || status=1
    p=$(grep -o '<assembly [^>]*' "$fresh/result.xml" 2>/dev/null | grep -o ' passed="[0-9]*"' | grep -o '[0-9]*')
    f=$(grep -o '<assembly [^>]*' "$fresh/result.xml" 2>/dev/null | grep -o ' failed="[0-9]*"' | grep -o '[0-9]*')
    [ -z "$p" ] && { echo "$dll: no results"; status=1; }
    passed=$((passed + ${p:-0})); failed=$((failed + ${f:-0}))
    rm -rf "$fresh"
done
echo "$passed passed, $failed failed"
[ "$failed" -eq 0 ] && exit $status || exit 1
