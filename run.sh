#!/usr/bin/env bash
# Tab Writer on a Debian machine: "./run.sh test" builds and runs the tests, "./run.sh start"
# starts the program. Either way it first installs from Debian's packages what the machine lacks,
# starts a virtual display where none is set, and starts CUPS with its PDF printer as the default
# printer. The sound stand-in is stubs/asound.conf (see README.md).
set -euo pipefail
cd "$(dirname "$0")"

missing=()
for package in mono-devel libmono-system-windows-forms4.0-cil libasound2 xvfb cups printer-driver-cups-pdf poppler-utils; do
    dpkg -s "$package" >/dev/null 2>&1 || missing+=("$package")
done
if [ ${#missing[@]} -gt 0 ]; then
    apt-get update
    DEBIAN_FRONTEND=noninteractive apt-get install -y "${missing[@]}"
fi

if [ -z "${DISPLAY:-}" ]; then
    Xvfb :99 -screen 0 1280x1024x24 >/dev/null 2>&1 &
    export DISPLAY=:99
    sleep 2
fi

# lpstat -r exits 0 whether or not the scheduler runs, so its answer is read.
cups_running() { LC_ALL=C lpstat -r 2>/dev/null | grep -qx 'scheduler is running'; }
cups_running || cupsd
for _ in $(seq 30); do cups_running && break; sleep 1; done
lpstat -p PDF >/dev/null 2>&1 || lpadmin -p PDF -E -v cups-pdf:/ -P /usr/share/ppd/cups-pdf/CUPS-PDF_opt.ppd 2>/dev/null
lpadmin -d PDF

# The code writes paths with backslashes, which Mono maps only with MONO_IOMAP.
export MONO_IOMAP=all ALSA_CONFIG_PATH="$PWD/stubs/asound.conf"

case "${1:-}" in
test)
    dotnet build tests/TabWriter5.Tests.vbproj
    # The tests get a HOME of their own, so My Documents and the saved settings start empty.
    export NUGET_PACKAGES="${NUGET_PACKAGES:-$HOME/.nuget/packages}" DOTNET_CLI_HOME="$HOME"
    HOME=$(mktemp -d) dotnet test tests/TabWriter5.Tests.vbproj --no-build
    ;;
start)
    dotnet build src/TabWriter5.vbproj
    # Under Mono My Documents is HOME. Every sample the player reads that is missing there gets
    # the blank placeholder src/Audio/blank.wav.
    audio="$HOME/TW/Audio"
    mkdir -p "$audio"
    cp -n src/Audio/blank.wav "$audio/silence1.wav"
    while IFS='|' read -r folder labels; do
        mkdir -p "$audio/$folder"
        cp -n src/Audio/blank.wav "$audio/$folder/SA1-7.wav"
        for label in $labels; do
            for fret in $(seq 0 24); do
                cp -n src/Audio/blank.wav "$audio/$folder/$label$fret.wav"
            done
        done
    done <<'EOF'
4 String B|G D A E
5 String B|G D A E B
6 String B|C G D A E B
6 String G|e b G D A E
7 String B|F C G D A E B
7 String G|e b G D A E B
8 String B|G g D d A a E e
8 String G|e b G D A E B F
12 String B|G g0 g1 D d0 d1 A a0 a1 E e0 e1
12 String G|e0 e1 B0 B1 g G d D a A e2 E
EOF
    exec mono src/bin/Debug/net48/TabWriter5.exe
    ;;
*)
    echo "usage: ./run.sh test | ./run.sh start" >&2
    exit 2
    ;;
esac
