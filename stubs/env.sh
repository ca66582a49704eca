# The environment of a program run under Mono with the stand-ins of stubs/, sourced by start.sh
# and test.sh after the build: the stand-in Windows folder, regedit on PATH, backslash paths, and the
# registry values Windows always holds (stubs/windows/default.reg, imported when the registry lacks them).
stubs_root="$(cd "$(dirname "${BASH_SOURCE[0]}")/.." && pwd)"
export MONO_IOMAP=all
export WINDIR="${WINDIR:-$stubs_root/bin/windows}"
# Windows names are case-blind, Mono's are not: the code reads both %WINDIR% and %WinDir%.
export WinDir="$WINDIR"
export PATH="$stubs_root/stubs/path:$PATH"
# Mono keeps each key as a folder with lower-case names: HKCU under ~/.mono/registry, HKLM under
# MONO_REGISTRY_PATH. The file is imported when one of its keys, or the icon size, is missing.
registry_lacks_defaults() {
    grep -qs 'name="Shell Icon Size"' "$HOME/.mono/registry/CurrentUser/control panel/desktop/windowmetrics/values.xml" || return 0
    local key sub
    while IFS= read -r key; do
        key="${key%$'\r'}"; key="${key#[}"; key="${key%]}"; key="${key//\\//}"; sub="${key#*/}"
        case "$key" in
            HKEY_CURRENT_USER/*) [ -d "$HOME/.mono/registry/CurrentUser/${sub,,}" ] || return 0 ;;
            HKEY_LOCAL_MACHINE/*) [ -d "${MONO_REGISTRY_PATH:-/etc/mono/registry}/LocalMachine/${sub,,}" ] || return 0 ;;
        esac
    done < <(grep '^\[HKEY_' "$stubs_root/stubs/windows/default.reg")
    return 1
}
if registry_lacks_defaults; then
    regedit /s "$stubs_root/stubs/windows/default.reg"
fi
