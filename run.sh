#!/bin/bash
# fusenX を作り、ふせん Web サービスの代わり (stubs/notes) と一緒に動かす。
#   bash run.sh       プログラムを起動する
#   bash run.sh test  テストを実行する (画面は xvfb-run)
set -eo pipefail
cd "$(dirname "$0")"
PORT=${PORT:-8642}
dotnet build -v q -nologo stubs/notes
dotnet build -v q -nologo $([ "$1" = test ] && echo tests || echo src)
mono stubs/notes/bin/Debug/net48/notes.exe $PORT &
trap "kill $!" EXIT
until (exec 3<>/dev/tcp/127.0.0.1/$PORT) 2>/dev/null; do sleep 0.2; done
export http_proxy=http://127.0.0.1:$PORT
if [ "$1" != test ]; then
  mono src/bin/Debug/net48/fusenX.exe
  exit
fi
xvfb-run -a mono ${NUGET_PACKAGES:-$HOME/.nuget/packages}/xunit.runner.console/2.9.3/tools/net48/xunit.console.exe tests/bin/Debug/net48/fusenX.Tests.dll | tee /tmp/fusenx-test.log || rc=$?
sed -n 's/.*Total: \([0-9]*\), Errors: \([0-9]*\), Failed: \([0-9]*\), Skipped: \([0-9]*\).*/echo "$((\1-\2-\3-\4)) passed, $((\2+\3)) failed"/p' /tmp/fusenx-test.log | bash
exit ${rc:-0}
