#!/bin/sh
# Stand-in for the postcode archive server behind 郵政省ＵＲＬ in zip.db: each sample CSV in csv/
# (UTF-8 in git) is written as Shift_JIS, packed into the LZH archive of its M_PREF LZH_FILE name
# and served over HTTP on localhost:8642.
set -e
here=$(cd "$(dirname "$0")" && pwd)
www=$(mktemp -d)
for f in "$here"/csv/*.csv; do
    name=$(basename "$f" .csv)
    iconv -f UTF-8 -t CP932 "$f" > "$www/$name.csv"
    (cd "$www" && jlha a "$name.lzh" "$name.csv" > /dev/null && rm "$name.csv")
done
exec python3 -m http.server 8642 --bind 127.0.0.1 --directory "$www"
