#!/bin/sh
# Stands in for the Windows command interpreter (cmd.exe) running the batch file that the
# Media Library scan in src/dropper.vb writes. dropper writes a file literally named
# "c:\go.bat" in its working folder and calls Shell("c:\go.bat"); Mono finds this script on
# PATH as <folder>/c:/go.bat and starts it in that working folder. It carries out the lines
# dropper writes: @echo off, echo, cd /d "<folder>", cd \, dir /s /b <patterns> > <file>, exit.
start=$(pwd)
while IFS= read -r line || [ -n "$line" ]; do
    line=$(printf '%s' "$line" | tr -d '\r')
    case $line in
        '@echo off') ;;
        'echo '*) printf '%s\n' "${line#echo }" ;;
        exit) exit 0 ;;
        'cd \') cd "$(stat -c %m .)" || exit 1 ;;
        'cd /d '*) cd "$(printf '%s' "${line#cd /d }" | tr -d '"')" || exit 1 ;;
        'dir /s /b '*)
            rest=${line#dir /s /b }
            out=$(printf '%s' "${rest#*>}" | sed 's/^ *//; s/ *$//')
            set -f
            set --
            for p in ${rest%%>*}; do set -- "$@" -o -iname "$p"; done
            set +f
            shift
            tmp=$(mktemp "$start/.files.XXXXXX")
            find "$(pwd)" -xdev -type f \( "$@" \) -print > "$tmp" 2>/dev/null
            mv "$tmp" "$start/$out"
            ;;
    esac
done < "$start/c:\\go.bat"
