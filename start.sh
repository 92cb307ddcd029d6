#!/bin/sh
# Builds the program if needed, makes run/ and its databases from src/db/, and starts the program there.
cd "$(dirname "$0")"
exe=src/bin/Debug/net48/WindowsApplication1.exe
[ -f $exe ] || dotnet build src || exit 1
mkdir -p run
for f in src/db/*; do
  n=$(basename "$f" .sql)
  case $f in
    *.sql) d='c:\Frims\'$n.mdb; [ $n = sample ] && d='\\fileserver.example\db_intra\sample.mdb'
           [ -e "run/$d" ] || sqlite3 "run/$d" < "$f" || exit 1 ;;
    *) d='c:\Frims\'$n; [ $n = Frims.txt ] && d='c:\frims\Frims.txt'
       [ -e "run/$d" ] || cp "$f" "run/$d" ;;
  esac
done
# Mono takes its culture from LC_ALL, else LANG; ko-KR writes dates as yyyy-MM-dd.
unset LC_ALL
export LANG=ko_KR.UTF-8
locale -a | grep -qix ko_kr.utf8 || echo "ko_KR.UTF-8 missing: localedef -i ko_KR -f UTF-8 ko_KR.UTF-8" >&2
if [ -z "$DISPLAY" ]; then
  rm -f run/.display
  Xvfb -displayfd 3 -screen 0 1280x1024x24 3>run/.display 2>/dev/null & x=$!
  while [ ! -s run/.display ]; do sleep 0.1; done
  export DISPLAY=:$(cat run/.display)
  openbox >/dev/null 2>&1 & o=$!
  trap 'kill $o $x' EXIT
fi
cd run && mono ../$exe
