# Host set-up shared by start.sh and tests/run (README "Start"), sourced with WINHOST_ROOT set to the folder
# that the drive-letter paths C:\..., D:\... map onto. Builds the stand-in library stubs/host/winhost.c with
# gcc and sets winhost_env, the environment that mono runs in:
#   LD_PRELOAD      the library, so the file calls of Mono, libgdiplus and SQLite find drive-letter paths;
#                   it also serves the kernel32, unlha32 and wininet names that the parts' .config map to it
#   MONO_IOMAP=all  Mono then splits "C:\a\b" at the backslashes, so folder listings (Dir, Kill) work
#   PATH            with stubs/host/bin first, where the xdg-open stand-in logs to WINHOST_OPEN_LOG
#   FONTCONFIG_FILE the font aliases of stubs/host/fonts.conf
host=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
lib="$host/obj/libwinhost.so"
if [ ! -f "$lib" ] || [ "$host/winhost.c" -nt "$lib" ]; then
  mkdir -p "$host/obj"
  gcc -shared -fPIC -O2 -Wl,-soname,libwinhost.so -o "$lib" "$host/winhost.c" -ldl || return 1
fi
mkdir -p "$WINHOST_ROOT/CALTARIO"
# An install leaves the archiver DLL in C:\CALTARIO (the backup screen copies it to the system folder): here the stand-in.
ln -sf "$lib" "$WINHOST_ROOT/CALTARIO/UNLHA32.DLL"
winhost_env=(env LD_PRELOAD="$lib" LD_LIBRARY_PATH="$host/obj${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"
  WINHOST_ROOT="$(cd "$WINHOST_ROOT" && pwd)" MONO_IOMAP=all PATH="$host/bin:$PATH"
  WINHOST_OPEN_LOG="${WINHOST_OPEN_LOG:-$WINHOST_ROOT/opened.log}" FONTCONFIG_FILE="$host/fonts.conf")
