#!/usr/bin/env bash
# Builds the solution, loads a fresh copy of the schema into the database "eclaim" and runs every
# test assembly with the xunit console runner under Mono. Needs what .ci/services starts.
# Prints "N passed, N failed" last; exits non-zero when the build or a test fails.
set -uo pipefail
cd "$(dirname "$0")"

dotnet build eClaim.slnx -nologo -v q -clp:ErrorsOnly || { echo "0 passed, 1 failed"; exit 1; }

SOCK=/run/mysqld/eclaim.sock
mariadb --socket=$SOCK -uroot -e "DROP DATABASE IF EXISTS drg4; DROP DATABASE IF EXISTS eclaim; CREATE DATABASE eclaim CHARACTER SET utf8mb4;"
mariadb --socket=$SOCK -uroot eclaim < eClaimFrameworkWinApp/src/Database/eclaim.sql || { echo "0 passed, 1 failed"; exit 1; }

export DISPLAY=${DISPLAY:-:99} MONO_IOMAP=all LANG=th_TH.UTF-8
runner_dir="$(dotnet nuget locals global-packages -l | sed 's/^global-packages: //')/xunit.runner.console/2.9.3/tools/net48"
passed=0; failed=0; status=0
for dll in tests/*/bin/Debug/*.Tests.dll; do
  # The runner runs from the tests' folder, so the screens' Application.StartupPath is that folder.
  cp -n "$runner_dir"/xunit.* "$(dirname "$dll")"/
  # Each test class runs in a process of its own: the screens keep state in shared fields.
  src="${dll%%/bin/*}"
  for cls in $(for f in $(grep -lE "<Fact|<Theory|\[Fact|\[Theory" "$src"/*.vb "$src"/*.cs 2>/dev/null); do
                 case "$f" in
                   *.vb) ns=$(grep -oP '<RootNamespace>\K[^<]+' "$src"/*.vbproj) ;;
                   *) ns=$(grep -oP '^\s*namespace \K[\w.]+' "$f" | head -n 1) ;;
                 esac
                 grep -hoP '^\s*(Public|public) (sealed )?[Cc]lass \K\w+' "$f" | sed "s/^/$ns./"
               done | sort -u); do
    # No test AppDomain: Mono can hang unloading one (its timer thread is aborted mid-sort) after the tests finish.
    out=$(cd "$(dirname "$dll")" && mono xunit.console.exe "$(basename "$dll")" -noshadow -noappdomain -class "$cls" 2>&1) || status=1
    echo "$out"
    line=$(echo "$out" | grep -E "Total: [0-9]+, Errors: [0-9]+, Failed: [0-9]+" | tail -n 1)
    if [ -z "$line" ] && echo "$out" | grep -qE "Total: 0$"; then continue; fi
    if [ -z "$line" ]; then failed=$((failed + 1)); status=1; continue; fi
    total=$(echo "$line" | sed -E 's/.*Total: ([0-9]+).*/\1/')
    errors=$(echo "$line" | sed -E 's/.*Errors: ([0-9]+).*/\1/')
    fails=$(echo "$line" | sed -E 's/.*Failed: ([0-9]+).*/\1/')
    skipped=$(echo "$line" | sed -E 's/.*Skipped: ([0-9]+).*/\1/')
    passed=$((passed + total - fails - skipped)); failed=$((failed + fails + errors))
  done
done
echo "$passed passed, $failed failed"
[ $failed -eq 0 ] && exit $status || exit 1
