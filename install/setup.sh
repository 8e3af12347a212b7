#!/bin/sh
# Lays out the program's data folder DEST from this folder, with Debian's sqlite3:
#   EngineFiles/DaltaTia.sql         -> DEST/EngineFiles/DaltaTia.qzr (kept if DEST has one)
#   Data/<exam>/<name>_labs.sql      -> DEST/Data/<exam>/<name>_labs.qcs
#   Data/<exam>/<name>.sql           -> DEST/Data/<exam>/<name>.qzr (ExamSchema.sql first)
# Every other file is copied as it lies. Databases are built in WAL mode.
set -e
[ -n "$1" ] || { echo "usage: $0 DEST" >&2; exit 2; }
SRC=$(cd "$(dirname "$0")" && pwd)
DEST=$1
mkdir -p "$DEST/EngineFiles" "$DEST/Data"

# build OUT SQLFILE... : runs the files into a new database, then puts it in place
build() {
    out=$1; shift
    rm -f "$out.new"
    { echo "PRAGMA journal_mode=WAL;"; cat "$@"; } | sqlite3 -bail "$out.new" >/dev/null
    rm -f "$out" "$out-wal" "$out-shm"
    mv "$out.new" "$out"
}

[ -f "$DEST/EngineFiles/DaltaTia.qzr" ] || build "$DEST/EngineFiles/DaltaTia.qzr" "$SRC/EngineFiles/DaltaTia.sql"

for f in "$SRC"/Data/*/*.sql; do
    [ -f "$f" ] || continue
    dir="$DEST/Data/$(basename "$(dirname "$f")")"
    name=$(basename "$f" .sql)
    mkdir -p "$dir"
    case "$name" in
        *_labs) build "$dir/$name.qcs" "$f" ;;
        *) build "$dir/$name.qzr" "$SRC/ExamSchema.sql" "$f" ;;
    esac
done

cd "$SRC"
find . -type f ! -name '*.sql' ! -path ./setup.sh | while read -r f; do
    mkdir -p "$DEST/$(dirname "$f")"
    cp "$f" "$DEST/$f"
done
