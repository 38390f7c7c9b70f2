# Host set-up shared by start.sh and tests/run (README "Start"), sourced with WINHOST_ROOT set to the folder
# that the drive-letter paths C:\..., D:\... map onto. Builds the stand-in library stubs/host/winhost.c with
# gcc and sets winhost_env, the environment that mono runs in:
#   LD_PRELOAD      the library, so the file calls of Mono, libgdiplus and SQLite find drive-letter paths;
#                   it also serves the kernel32, unlha32 and wininet names that the parts' .config map to it
#   MONO_IOMAP=all  Mono then splits "C:\a\b" at the backslashes, so folder listings (Dir, Kill) work
#   PATH            with stubs/host/bin first, where the xdg-open stand-in logs to WINHOST_OPEN_LOG
#   FONTCONFIG_FILE the font aliases of stubs/host/fonts.conf
#   LOCPATH         where this machine lacks the ja_JP.UTF-8 locale that start.sh runs mono in: obj/locale, where
#                   it is built once from Debian's locales package (without it Xlib falls back to C, and the
#                   Japanese text an input method commits comes out as "?" or crashes mono)
host=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
lib="$host/obj/libwinhost.so"
if [ ! -f "$lib" ] || [ "$host/winhost.c" -nt "$lib" ]; then
  mkdir -p "$host/obj"
  gcc -shared -fPIC -O2 -Wl,-soname,libwinhost.so -o "$lib" "$host/winhost.c" -ldl || return 1
fi
loc=""
if ! locale -a 2>/dev/null | grep -qix 'ja_JP\.utf-\?8'; then
  loc="$host/obj/locale"
  [ -d "$loc/ja_JP.UTF-8" ] || { mkdir -p "$loc" && localedef -i ja_JP -f UTF-8 "$loc/ja_JP.UTF-8"; } || return 1
fi
mkdir -p "$WINHOST_ROOT/CALTARIO"
# An install leaves the archiver DLL in C:\CALTARIO (the backup screen copies it to the system folder): here the stand-in.
ln -sf "$lib" "$WINHOST_ROOT/CALTARIO/UNLHA32.DLL"
winhost_env=(env LD_PRELOAD="$lib" LD_LIBRARY_PATH="$host/obj${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"
  WINHOST_ROOT="$(cd "$WINHOST_ROOT" && pwd)" MONO_IOMAP=all PATH="$host/bin:$PATH"
  WINHOST_OPEN_LOG="${WINHOST_OPEN_LOG:-$WINHOST_ROOT/opened.log}" FONTCONFIG_FILE="$host/fonts.conf" ${loc:+"LOCPATH=$loc"})
