#!/bin/bash
# Stand-in for the Windows programs that the program runs with Shell. The layout copies this
# script under each program's name, and the name says what it stands for:
#   mksqfs.exe   -> Debian's mksquashfs      mkisofs.exe -> Debian's genisoimage
#   perl.exe     -> perl                     DiskWrite.exe -> writes the image it is given to the
#   file that stands for floppy drive A: ($FLOPPY_A, by default A.img in the app folder).
#   IExplore.exe -> the browser: writes the address it is asked to open to browser.log in the app folder.
# The backslashes in the paths it gets are turned into slashes.
args=()
for a in "$@"; do args+=("${a//\\//}"); done
case "${0##*[\\/]}" in
    mksqfs.exe) exec mksquashfs "${args[@]}" -no-recovery > /dev/null ;;
    mkisofs.exe) exec genisoimage -quiet "${args[@]}" ;;
    perl.exe) exec perl "${args[@]}" ;;
    DiskWrite.exe) cp "${args[0]}" "${FLOPPY_A:-$(dirname "$0")/../A.img}" ;;
    IExplore.exe) echo "$1" >> "$(dirname "$0")/../browser.log" ;;
esac
