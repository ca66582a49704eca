# The environment of a program run under Mono with the stand-ins of stubs/, sourced by start.sh
# and test.sh after the build: the stand-in Windows folder, regedit on PATH, backslash paths, and the
# registry values Windows always holds (stubs/windows/default.reg, imported when the registry lacks them).
stubs_root="$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)"
export MONO_IOMAP=all
export WINDIR="${WINDIR:-$stubs_root/bin/windows}"
export PATH="$stubs_root/stubs/path:$PATH"
# Mono keeps each key as a folder with lower-case names: HKCU under ~/.mono/registry, HKLM under MONO_REGISTRY_PATH.
if ! grep -qs 'name="Shell Icon Size"' "$HOME/.mono/registry/CurrentUser/control panel/desktop/windowmetrics/values.xml" ||
   [ ! -d "${MONO_REGISTRY_PATH:-/etc/mono/registry}/LocalMachine/software/microsoft/windows/currentversion/uninstall" ]; then
    regedit /s "$stubs_root/stubs/windows/default.reg"
fi
