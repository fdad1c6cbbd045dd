#!/usr/bin/env bash
# start.sh - stand-in for the Morse key on a serial port (MasterOfMorse test stub).
#
# The real key is wired to CTS/DSR of an RS-232 port. This script fakes one:
#   * builds libmorsetaste.so (LD_PRELOAD ioctl wrapper, see morsetaste.c) into ./build/
#   * starts socat with a pty linked as $MOM_TASTE_PORT (default /dev/ttyUSB7), which Mono's
#     SerialPort.GetPortNames() lists; pick THAT port in the program (the real /dev/ttyS0 of
#     this machine reports its lines always high)
#   * creates the key file $MOM_TASTE containing '0' (key up); '1' = key down
#
# Usage (bash):
#   source stubs/morsetaste/start.sh          start (or reuse) and export the variables below
#   eval "$(stubs/morsetaste/start.sh)"       same, when run as a program it prints export lines
#   stubs/morsetaste/start.sh stop            stop socat, remove link (key file is kept)
#   stubs/morsetaste/start.sh status          show state, exit 0 if running
#   stubs/morsetaste/start.sh down | up       press / release the key (atomic write of 1 / 0)
# Exported: MOM_TASTE_PORT  (e.g. /dev/ttyUSB7)
#           MOM_TASTE       (key file, e.g. /tmp/morsetaste/taste)
#           MOM_TASTE_PRELOAD (the .so; LD_PRELOAD itself is NOT exported into your shell)
# Run the program:  LD_PRELOAD="$MOM_TASTE_PRELOAD" MOM_TASTE="$MOM_TASTE" mono MasterOfMorse.exe
# Settings (environment, optional): MOM_TASTE_PORT, MOM_TASTE_RUN (runtime dir, default
# /tmp/morsetaste: socat-<port>.pid/.log, taste). Starting again is harmless (reuses socat);
# a MOM_TASTE_PORT link not started from this MOM_TASTE_RUN is never touched.

_mt_dir="$(cd "$(dirname "${BASH_SOURCE[0]:-$0}")" && pwd)"

_mt_msg() { echo "morsetaste: $*" >&2; }

_mt_setup_vars() {
    MOM_TASTE_PORT="${MOM_TASTE_PORT:-/dev/ttyUSB7}"
    MOM_TASTE_RUN="${MOM_TASTE_RUN:-/tmp/morsetaste}"
    MOM_TASTE="${MOM_TASTE:-$MOM_TASTE_RUN/taste}"
    case "$MOM_TASTE" in /*) ;; *) MOM_TASTE="$PWD/$MOM_TASTE" ;; esac
    MOM_TASTE_PRELOAD="$_mt_dir/build/libmorsetaste.so"
    _mt_pidfile="$MOM_TASTE_RUN/socat-${MOM_TASTE_PORT##*/}.pid"   # per port: several may coexist
    _mt_log="$MOM_TASTE_RUN/socat-${MOM_TASTE_PORT##*/}.log"
}

# pid of our running socat, or nothing
_mt_pid() {
    local pid
    [ -r "$_mt_pidfile" ] || return 1
    pid="$(cat "$_mt_pidfile" 2>/dev/null)"
    [ -n "$pid" ] && [ -d "/proc/$pid" ] || return 1
    [ "$(cat "/proc/$pid/comm" 2>/dev/null)" = socat ] || return 1
    local _c _n st
    read -r _c _n st _c < "/proc/$pid/stat" 2>/dev/null || return 1
    [ "$st" != Z ] || return 1            # exited, not yet reaped
    echo "$pid"
}

# true if $MOM_TASTE_PORT is a symlink to a pty (i.e. a socat link, never a real device)
_mt_link_is_pty() {
    [ -L "$MOM_TASTE_PORT" ] && case "$(readlink "$MOM_TASTE_PORT")" in /dev/pts/*) return 0 ;; esac
    return 1
}

# a pty link whose pty is gone (socat killed hard): safe to remove
_mt_remove_dangling_link() {
    _mt_link_is_pty && [ ! -e "$MOM_TASTE_PORT" ] && rm -f "$MOM_TASTE_PORT"
    return 0
}

_mt_build() {
    local src="$_mt_dir/morsetaste.c" so="$MOM_TASTE_PRELOAD"
    if [ -f "$so" ] && [ "$so" -nt "$src" ]; then return 0; fi
    mkdir -p "$_mt_dir/build" || return 1
    gcc -Wall -O2 -shared -fPIC -o "$so.tmp.$$" "$src" -ldl || { rm -f "$so.tmp.$$"; return 1; }
    mv -f "$so.tmp.$$" "$so"
    _mt_msg "built $so"
}

_mt_set_key() { # $1 = 0|1, atomic (rename) so a reader never sees an empty file
    [ -d "${MOM_TASTE%/*}" ] || mkdir -p "${MOM_TASTE%/*}" || return 1
    printf '%s' "$1" > "$MOM_TASTE.tmp.$$" && mv -f "$MOM_TASTE.tmp.$$" "$MOM_TASTE"
}

_mt_stop() {
    local pid i
    if pid="$(_mt_pid)"; then
        kill "$pid" 2>/dev/null          # socat removes its link itself on SIGTERM
        for i in $(seq 50); do [ -d "/proc/$pid" ] || break; sleep 0.05; done
        [ -d "/proc/$pid" ] && kill -9 "$pid" 2>/dev/null && sleep 0.1
        _mt_msg "stopped socat (pid $pid)"
    else
        _mt_msg "not running (no live socat in $_mt_pidfile)"
    fi
    rm -f "$_mt_pidfile"
    _mt_remove_dangling_link
}

_mt_start() {
    local pid i
    command -v socat >/dev/null || { _mt_msg "socat not installed"; return 1; }
    command -v gcc >/dev/null || { _mt_msg "gcc not installed"; return 1; }
    mkdir -p "$MOM_TASTE_RUN" || return 1
    _mt_build || { _mt_msg "build failed"; return 1; }

    if pid="$(_mt_pid)"; then
        if _mt_link_is_pty && [ -e "$MOM_TASTE_PORT" ]; then
            _mt_msg "already running (socat pid $pid, $MOM_TASTE_PORT -> $(readlink "$MOM_TASTE_PORT"))"
            [ -f "$MOM_TASTE" ] || _mt_set_key 0
            return 0
        fi
        _mt_stop                          # our socat lost its link: start afresh
    fi
    rm -f "$_mt_pidfile"
    _mt_remove_dangling_link
    if [ -e "$MOM_TASTE_PORT" ] || [ -L "$MOM_TASTE_PORT" ]; then
        _mt_msg "$MOM_TASTE_PORT exists but was not started from $MOM_TASTE_RUN (a real device or"
        _mt_msg "another socat) - left alone; choose another MOM_TASTE_PORT / the right MOM_TASTE_RUN"
        return 1
    fi
    # Own session, stdin from /dev/null: not a job of the caller's shell, survives its exit.
    ( setsid socat -d -d "pty,raw,echo=0,link=$MOM_TASTE_PORT" pty,raw,echo=0 \
          </dev/null >"$_mt_log" 2>&1 & echo $! >"$_mt_pidfile" )
    for i in $(seq 100); do
        _mt_link_is_pty && [ -e "$MOM_TASTE_PORT" ] && break
        sleep 0.05
    done
    if ! _mt_link_is_pty || ! pid="$(_mt_pid)"; then
        _mt_msg "socat did not come up, see $_mt_log"; cat "$_mt_log" >&2; _mt_stop; return 1
    fi
    _mt_set_key 0
    _mt_msg "started socat (pid $pid), $MOM_TASTE_PORT -> $(readlink "$MOM_TASTE_PORT"), key up"
}

_mt_print_exports() {
    printf 'export MOM_TASTE_PORT=%q\n' "$MOM_TASTE_PORT"
    printf 'export MOM_TASTE=%q\n' "$MOM_TASTE"
    printf 'export MOM_TASTE_PRELOAD=%q\n' "$MOM_TASTE_PRELOAD"
}

_mt_main() {
    _mt_setup_vars
    case "${1:-start}" in
        start)
            _mt_start || return 1
            if [ "$_mt_sourced" = 1 ]; then
                export MOM_TASTE_PORT MOM_TASTE MOM_TASTE_PRELOAD
                _mt_msg "exported MOM_TASTE_PORT=$MOM_TASTE_PORT MOM_TASTE=$MOM_TASTE MOM_TASTE_PRELOAD=$MOM_TASTE_PRELOAD"
                _mt_msg "run: LD_PRELOAD=\"\$MOM_TASTE_PRELOAD\" MOM_TASTE=\"\$MOM_TASTE\" mono MasterOfMorse.exe"
            else
                _mt_print_exports
            fi ;;
        stop) _mt_stop ;;
        status)
            local pid
            if pid="$(_mt_pid)" && _mt_link_is_pty; then
                echo "running: socat pid $pid, $MOM_TASTE_PORT -> $(readlink "$MOM_TASTE_PORT"), key file $MOM_TASTE = '$(cat "$MOM_TASTE" 2>/dev/null)', preload $MOM_TASTE_PRELOAD"
            else
                echo "not running"; return 1
            fi ;;
        down) _mt_set_key 1 ;;
        up) _mt_set_key 0 ;;
        *) _mt_msg "usage: start.sh [start|stop|status|down|up]"; return 2 ;;
    esac
}

if [ "${BASH_SOURCE[0]:-$0}" != "$0" ]; then
    _mt_sourced=1
    _mt_main "$@"
    _mt_rc=$?
    unset -f _mt_msg _mt_setup_vars _mt_pid _mt_link_is_pty _mt_remove_dangling_link _mt_build _mt_set_key _mt_stop \
             _mt_start _mt_print_exports _mt_main
    unset _mt_dir _mt_pidfile _mt_log _mt_sourced
    eval "unset _mt_rc; return $_mt_rc"
else
    _mt_sourced=0
    _mt_main "$@"
    exit $?
fi
