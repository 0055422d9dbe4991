#!/bin/bash
# Stand-in Windows XP for running the program on Linux under Mono: lays out a folder that plays
# drive C: (SSC_ROOT/C, by default under the user's home), seeds the registry keys a real XP always
# has, builds the shell32/advapi32 replacement, puts the tool stand-ins on PATH, exports the
# Windows environment and runs the command it is given. What already exists is left alone.
set -e
stubs=$(cd "$(dirname "$0")" && pwd)
root=${SSC_ROOT:-$HOME/.ssc}
C=$root/C
user=${USERNAME:-$(id -un)}
profile="$C/Documents and Settings/$user"

mkdir -p "$C/WINDOWS/Temp" "$C/WINDOWS/Prefetch" "$C/WINDOWS/Installer" "$C/WINDOWS/System32" \
  "$profile/Application Data" "$profile/Local Settings/Application Data" "$profile/Local Settings/Temp" \
  "$profile/Local Settings/History" "$profile/Local Settings/Temporary Internet Files" \
  "$profile/Recent" "$profile/Cookies" "$C/Documents and Settings/All Users/Application Data" \
  "$C/Program Files" "$C/RECYCLER" "$root/bin" "$root/lib"
# Windows' file names ignore case; the code spells these folders two ways. (A search of all of
# windir sees their files twice; two real folders would not do: MONO_IOMAP may create a new file
# in either.)
[ -e "$C/WINDOWS/PREFETCH" ] || ln -s Prefetch "$C/WINDOWS/PREFETCH"
[ -e "$C/WINDOWS/system32" ] || ln -s System32 "$C/WINDOWS/system32"
[ -e "$C/Documents and settings" ] || ln -s "Documents and Settings" "$C/Documents and settings"

for lib in shell32 advapi32; do
  if [ ! -e "$root/lib/lib$lib.so" ] || [ "$stubs/winapi.c" -nt "$root/lib/lib$lib.so" ]; then
    gcc -shared -fPIC -O2 -o "$root/lib/lib$lib.so" "$stubs/winapi.c"
  fi
done
for tool in netsh.exe sfc.exe sigverif.exe msdtc.exe net cacls Explorer.exe; do
  ln -sf "$stubs/tool.sh" "$root/bin/$tool"
done
for tool in defrag.exe powercfg.exe; do
  [ -e "$C/WINDOWS/System32/$tool" ] || ln -s "$stubs/tool.sh" "$C/WINDOWS/System32/$tool"
done

# Mono keeps each registry key as a folder (lower case) with its values in values.xml.
key() { mkdir -p "$1"; if [ -n "$2" ] && [ ! -e "$1/values.xml" ]; then printf '<values>\n%s</values>\n' "$2" > "$1/values.xml"; fi; }
str() { printf '<value name="%s" type="string">%s</value>\n' "$1" "$2"; }
export MONO_REGISTRY_PATH=$root/registry
hklm=$MONO_REGISTRY_PATH/LocalMachine
key "$hklm/system/mounteddevices" '<value name="\DosDevices\C:" type="bytearray">AAAAAA==</value>
'
key "$hklm/system/currentcontrolset/control/session manager"
key "$hklm/software/microsoft/windows/currentversion/installer/userdata"
key "$hklm/software/microsoft/windows/currentversion/optimallayout"
key "$hklm/software/microsoft/windows nt/currentversion/systemrestore"
key "$hklm/software/microsoft/security center"
key "$MONO_REGISTRY_PATH/ClassesRoot/installer/products"
win="$C\\Documents and Settings\\$user"
key "$HOME/.mono/registry/CurrentUser/software/microsoft/windows/currentversion/explorer/shell folders" \
  "$(str 'Local AppData' "$win\\Local Settings\\Application Data")
$(str Recent "$win\\Recent")
$(str Cookies "$win\\Cookies")
$(str History "$win\\Local Settings\\History")
$(str Cache "$win\\Local Settings\\Temporary Internet Files")
"

export windir="$C\\WINDOWS" APPDATA="$win\\Application Data" ProgramFiles="$C\\Program Files" \
  HOMEDRIVE="$C" HOMEPATH="\\Documents and Settings\\$user" \
  ALLUSERSPROFILE="$C\\Documents and Settings\\All Users" TEMP="$win\\Local Settings\\Temp" \
  SystemDrive="$C" SystemRoot="$C\\WINDOWS" USERNAME="$user" MONO_IOMAP=all SSC_TOOLS_LOG="$root/tools.log" \
  LD_LIBRARY_PATH="$root/lib${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}" PATH="$root/bin:$PATH"
exec "$@"
