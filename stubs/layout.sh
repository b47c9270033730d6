#!/bin/bash
# Lays out an app folder (the folder of tsconfig.exe, given as $1) as the installer would:
# the stand-in tools, placeholder client images and driver files under data\, the TFTP root,
# and the boot service "TS TFTP" registered with the service manager (Mono's registry).
set -e
app=$(cd "$1" && pwd)
stubs=$(cd "$(dirname "$0")" && pwd)
mkdir -p "$app/data" "$app/mknbi" "$app/TFTP_root"
for tool in mksquash/mksqfs.exe mkisofs/mkisofs.exe perl/perl.exe diskwrite/DiskWrite.exe browser/IExplore.exe; do
    mkdir -p "$app/${tool%/*}"
    cp "$stubs/tools.sh" "$app/$tool"
done
# Shell runs perl by a relative path with backslashes: Mono looks for a file of that literal name
# in the current folder, then runs the one under the path with slashes.
cp "$stubs/tools.sh" "$app/perl\perl.exe"
cp "$stubs/mknbi-linux" "$app/mknbi/mknbi-linux"
echo "placeholder first32 loader" > "$app/mknbi/first32"
# Placeholder client images: X server images (squashfs, so that mksquashfs appends to them), kernel, boot media.
tmp=$(mktemp -d)
for image in xorg xvesa; do
    echo "placeholder $image image" > "$tmp/README"
    mksquashfs "$tmp" "$app/data/$image" -noappend -quiet > /dev/null
done
rm -rf "$tmp"
echo "placeholder kernel" > "$app/data/vmlinuz"
cp /usr/lib/ISOLINUX/isolinux.bin "$app/data/isolinux.bin"
echo "placeholder PXE boot CD image" > "$app/data/netboot.iso"
echo "placeholder PXE boot floppy image" > "$app/data/netboot.img"
for image in 1 2 3 4; do for size in 1 2 3; do
    echo "placeholder boot image $image$size" > "$app/data/$image$size.dat"
done; done
# The driver files that the .ats lists name, from the third field on.
cut -d';' -f3- "$app"/*.ats | tr ';' '\n' | while read -r driver; do
    [ -n "$driver" ] && echo "placeholder driver $driver" > "$app/data/$driver"
done
# The boot service, registered under HKLM\SYSTEM\CurrentControlSet\Services as Windows keeps it.
service="/etc/mono/registry/LocalMachine/system/currentcontrolset/services/ts tftp"
mkdir -p "$service"
[ -f "$service/values.xml" ] || printf '<values>\n<value name="DisplayName"\ntype="string">TS TFTP</value>\n</values>\n' > "$service/values.xml"
