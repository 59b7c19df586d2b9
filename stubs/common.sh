# Stand-in helpers, sourced by stubs/cmd and by stubs/platform-tools/adb and fastboot.

# The drive rule of this machine: Windows drive X: is the folder /x, or <DRIVES_DIR>/x when
# DRIVES_DIR is set, and "\" counts as "/". Any path without a drive is taken as it is.
host_path() {
    local p="${1//\\//}"
    case "$p" in
        [A-Za-z]:*) local drive="${p:0:1}"; p="$DRIVES_DIR/${drive,}${p:2}" ;;
    esac
    printf '%s' "$p"
}

# Prints its arguments as one line ending in CR LF, as the Windows tools do.
say() {
    printf '%s\r\n' "$*"
}

# The phone is the folder PHONE_DIR: its files under files/, its mode (booted, recovery or
# bootloader) in the file mode, its flashed partitions under partitions/. A new phone is booted
# and holds the folders /sdcard and /system/lib/modules.
open_phone() {
    phone="${PHONE_DIR:-${TMPDIR:-/tmp}/adbgui-phone}"
    mkdir -p "$phone/files/sdcard" "$phone/files/system/lib/modules" "$phone/partitions"
    [[ -f $phone/mode ]] || echo booted > "$phone/mode"
    mode=$(< "$phone/mode")
}
