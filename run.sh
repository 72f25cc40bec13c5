#!/bin/sh
# ./run.sh build               builds the five programs into bin/, with the sound stand-in
# ./run.sh test                builds, then runs the tests under Xvfb
# ./run.sh clocka|clockb|clockc|clockf|clocke
#                              builds if needed, lays out run/ and starts the program there
set -e
cd "$(dirname "$0")"

build() {
    dotnet build clock.slnx -nologo -v q
    dotnet build tests/Tests.vbproj -nologo -v q
    gcc -shared -fPIC -o bin/libwinmm.so stubs/winmm.c
    cp bin/libwinmm.so tests/bin/
}

case "$1" in
build)
    build
    ;;
test)
    build
    cd tests/bin
    LANG=ja_JP.UTF-8 MONO_IOMAP=all xvfb-run -a mono \
        "$HOME/.nuget/packages/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe" Tests.dll -noshadow
    ;;
clocka | clockb | clockc | clockf | clocke)
    if [ ! -f bin/libwinmm.so ] || [ -n "$(find clock? stubs -newer bin/libwinmm.so -type f)" ]; then
        build
    fi
    # One folder, as the programs start each other as .\clockb.exe and share .\clock.ini.
    mkdir -p run/C:/WINDOWS/system32
    cp bin/*.exe bin/*.exe.config bin/*.dll bin/libwinmm.so run/
    cp stubs/power.sh run/C:/WINDOWS/system32/shutdown.exe
    cp stubs/power.sh run/C:/WINDOWS/system32/rundll32.exe
    ln -sfn C: run/c:
    # The programs rewrite these, so an existing one is kept. The trial table starts empty, as an
    # installer leaves it; clocka's first start records the date in it.
    [ -f run/clock.ini ] || cp clocka/clock.ini run/
    [ -f run/C:/WINDOWS/system32/sgnl.tbl ] || : > run/C:/WINDOWS/system32/sgnl.tbl
    cd run
    LANG=ja_JP.UTF-8 MONO_IOMAP=all exec mono "./$1.exe"
    ;;
*)
    sed -n '2,6p' "$0"
    exit 2
    ;;
esac
