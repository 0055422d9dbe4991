#!/bin/sh
# Stand-in for the Windows tools the program starts (netsh.exe, sfc.exe, sigverif.exe, msdtc.exe,
# net, cacls, Explorer.exe, defrag.exe, powercfg.exe): stubs/xp.sh links each name to this script.
# It writes its name and arguments to the tools' log and exits 0; powercfg /H OFF also removes
# hiberfil.sys from the stand-in drive's root, as turning hibernation off does.
name=$(basename "$0")
echo "$name $*" >> "${SSC_TOOLS_LOG:-/dev/null}"
if [ "$name" = powercfg.exe ] && [ "$*" = "/H OFF" ]; then
  rm -f "$SystemDrive/hiberfil.sys"
fi
exit 0
