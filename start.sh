#!/usr/bin/env bash
# Starts CALTARIO under Mono on this machine (README "Start"):  bash start.sh [arguments for CALTARIO.exe]
# CALTARIO_DRIVE names the folder that C:\ (any drive letter) maps onto; default ~/.caltario/drive.
set -eu
top=$(cd "$(dirname "$0")" && pwd)
export WINHOST_ROOT="${CALTARIO_DRIVE:-$HOME/.caltario/drive}"
mkdir -p "$WINHOST_ROOT/CALTARIO"
. "$top/stubs/host/setup.sh"
data=$(cd "$WINHOST_ROOT/CALTARIO" && pwd)

# The template databases that MDBcheck copies from C:\CALTARIO\SaraBackUpData on a fresh data folder.
if [ -f "$top/001_CALTARIO/db/build.sh" ] && [ -z "$(ls -A "$data/SaraBackUpData" 2>/dev/null)" ]; then
  bash "$top/001_CALTARIO/db/build.sh" "$data/SaraBackUpData"
fi

# What an installer puts into C:\CALTARIO beside the program: the Excel templates the program names and the
# calendar tables of the weekly schedule (rok.ini, hol\<year>.ini) and the settings (caltario.ini), kept where the user has changed them.
cp -rn "$top/001_CALTARIO/xls_user" "$top/001_CALTARIO/calendar/." "$top/001_CALTARIO/caltario.ini" "$data/"
mkdir -p "$data/bin" && cp -rn "$top/001_CALTARIO/Images" "$data/bin/"   # the preview pictures (bin\Images), blank placeholders
mkdir -p "$data/filelink" "$data/pic"   # and the program's folders for linked files and photos, which the backup adds

# The install state an installer leaves: a trial install (LimVer = "1"), under HKEY_CURRENT_USER, the hive
# Sub Main reads first. The trial's end date is stored by the program itself on its first start.
reg="$HOME/.mono/registry/CurrentUser/software/rhizome/sara"
if [ ! -f "$reg/values.xml" ]; then
  mkdir -p "$reg"
  echo '<values><value name="LimVer" type="string">1</value></values>' > "$reg/values.xml"
fi

dotnet build "$top/001_CALTARIO/src/CALTARIO.vbproj" -nologo -v:q -clp:ErrorsOnly
exe="$top/001_CALTARIO/src/bin/Debug/net48/CALTARIO.exe"
[ -f "$exe" ] || { echo "CALTARIO.exe was not built" >&2; exit 1; }
cd "$data"
# One culture always, the one the program was written for: the trial end date it stores is read back in it.
cmd=("${winhost_env[@]}" LANG=ja_JP.UTF-8 LC_ALL=ja_JP.UTF-8 mono "$exe" "$@")
if [ -z "${DISPLAY:-}" ]; then
  exec xvfb-run -a -s "-screen 0 1280x1024x24" "${cmd[@]}"
fi
exec "${cmd[@]}"
