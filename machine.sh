# Sourced by the start and test scripts: builds the parts once, then points the programs at this
# machine's stand-ins for Windows (see README.md): the Mono registry, seeded on first use, a
# CCleaner stand-in, Notepad on PATH and the content server behind http_proxy.
here=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
state=${NINJA_STATE:-$here/.state}
[ -f "$here/stubs/StandIn/bin/Debug/StandIn.exe" ] || dotnet build "$here/SystemNinja.slnx" -v q -nologo >&2 || exit 1
export MONO_IOMAP=all MONO_REGISTRY_PATH=$state/registry PATH=$state/bin:$PATH
# The junk scan walks the system drive's root: a folder of this state's own.
export SystemDrive=${SystemDrive:-$state/drive}

# value KEYDIR NAME DATA: one string value in Mono's registry layout (lower-case key folders).
value() {
    mkdir -p "$1"
    printf '<values>\n<value name="%s"\ntype="string">%s</value>\n</values>\n' "$2" "$3" > "$1/values.xml"
}
if [ ! -d "$state/registry" ]; then
    mkdir -p "$state/bin" "$state/ccleaner" "$SystemDrive"
    cp "$here/stubs/StandIn/bin/Debug/StandIn.exe" "$state/ccleaner/ccleaner.exe"
    # Mono hands a managed program found on PATH to itself by its bare name, which it can't
    # open, so Notepad on PATH is a script that starts the stand-in by its full path.
    mkdir -p "$state/programs"
    cp "$here/stubs/StandIn/bin/Debug/StandIn.exe" "$state/programs/Notepad.Exe"
    printf '#!/bin/sh\nexec mono "%s" "$@"\n' "$state/programs/Notepad.Exe" > "$state/bin/Notepad.Exe"
    chmod +x "$state/bin/Notepad.Exe"
    hklm=$state/registry/LocalMachine/software
    # The code takes CCleaner's folder up to the last backslash; MONO_IOMAP maps it to a slash.
    value "$hklm/microsoft/windows/currentversion/app paths/ccleaner.exe" "" "$state/ccleaner\\ccleaner.exe"
    value "$hklm/ccleaner" "" "$state/ccleaner"
    # 64-bit Windows also keeps the Run entries of 32-bit programs under WOW6432Node.
    mkdir -p "$hklm/wow6432node/microsoft/windows/currentversion/run"
    for root in "$hklm" "$HOME/.mono/registry/CurrentUser/software"; do
        mkdir -p "$root/microsoft/windows/currentversion/run" "$root/microsoft/windows/currentversion/runonce"
    done
fi

# Mono trusts the content server's certificate (https to the download hosts), once per HOME.
pem=$here/stubs/ContentServer/cert.pem
[ -f "$HOME/.config/.mono/new-certs/Trust/$(openssl x509 -hash -noout -in "$pem").0" ] || cert-sync --quiet --user "$pem"

# The content server runs while the calling script does.
mkfifo "$state/port.$$"
mono "$here/stubs/ContentServer/bin/Debug/ContentServer.exe" 0 "${CONTENT_ROOT:-$here/stubs/ContentServer/www}" > "$state/port.$$" &
server=$!
read -r port < "$state/port.$$"
rm -f "$state/port.$$"
trap 'kill $server 2>/dev/null' EXIT
export http_proxy=http://127.0.0.1:$port
