#!/usr/bin/env bash
# Stand-in for Windows: builds the C files of this folder into bin/libwin32.so, the small working
# replacement for the kernel32, gdi32 and user32 calls the suite declares, and writes bin/etc, Mono's
# configuration folder (run Mono with MONO_CFG_DIR=stubs/win32/bin/etc): /etc/mono's files, with a
# mono/config that is /etc/mono/config plus the dllmap entries that route those calls here, and a
# config for System.Windows.Forms that routes its libX11 XNextEvent here, so keys typed on the X
# keyboard reach the hooks (user32.c). Called by every project build (Directory.Build.props).
set -e
here=$(cd "$(dirname "$0")" && pwd)
out="$here/bin"; lib="$out/libwin32.so"
# The called members each Windows DLL routes here; user32.dll is routed here whole.
kernel32="WritePrivateProfileString WritePrivateProfileStringA WritePrivateProfileSection GetModuleHandle"
gdi32="SelectObject GetFontUnicodeRanges DeleteObject"
mkdir -p "$out"
if [ -f "$lib" ] && [ -f "$out/etc/mono/config" ] && [ -z "$(find "$here" -maxdepth 1 -newer "$lib" \( -name '*.c' -o -name 'build.sh' \))" ]; then
    exit 0
fi
tmp=$(mktemp -d)
gcc -shared -fPIC -O2 -o "$tmp/libwin32.so" "$here"/*.c $(pkg-config --cflags --libs fontconfig 2>/dev/null) -ldl
entries() { for n in $2; do printf '\t\t<dllentry dll="%s" name="%s" target="%s"/>\n' "$lib" "$n" "$n"; done; }
{
    sed -e '/<dllmap dll="i:kernel32.dll">/r /dev/stdin' -e '/<dllmap dll="gdi32.dll"/d' -e '/<\/configuration>/d' /etc/mono/config <<<"$(entries x "$kernel32")"
    printf '\t<dllmap dll="gdi32.dll" target="libgdiplus.so.0" os="!windows">\n%s\n\t</dllmap>\n' "$(entries x "$gdi32")"
    printf '\t<dllmap dll="i:user32.dll" target="%s"/>\n</configuration>\n' "$lib"
} > "$tmp/config"
# Mono takes the first map of a library in the order read, last file entry first: the entry, then the map.
swf="$out/etc/mono/assemblies/System.Windows.Forms"
mkdir -p "$swf"
printf '<configuration>\n\t<dllmap dll="libX11">\n\t\t<dllentry dll="%s" name="XNextEvent" target="win32_XNextEvent"/>\n\t</dllmap>\n\t<dllmap dll="libX11" target="libX11.so.6"/>\n</configuration>\n' "$lib" > "$swf/System.Windows.Forms.config"
for f in /etc/mono/*; do
    case "${f##*/}" in config|assemblies) ;; *) ln -sfn "$f" "$out/etc/mono/${f##*/}" ;; esac
done
mv -f "$tmp/libwin32.so" "$lib"; mv -f "$tmp/config" "$out/etc/mono/config"; rm -rf "$tmp"
