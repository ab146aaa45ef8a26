#!/usr/bin/env bash
# Builds the page, starts two copies of the site, one as set up and one set up as a passive node, runs
# the tests against them, then stops them. The tracked files stay as they were.
set -e
cd "$(dirname "$0")/.."
dotnet build src/App.vbproj -nologo -v q
run=$(mktemp -d)
cp -r src "$run/site"
cp -r src "$run/passive"
sed -i 's|key="PassiveNode" value="False"|key="PassiveNode" value="True"|' "$run/passive/web.config"
trap 'kill $(jobs -p) 2>/dev/null; wait; rm -rf "$run"' EXIT
for site in site:8090 passive:8092; do
    SITE=$run/${site%:*} PORT=${site#*:} ./start.sh > "$run/${site%:*}.log" 2>&1 &
    for try in $(seq 60); do
        curl -s -o /dev/null "http://127.0.0.1:${site#*:}/" && break
        sleep 1
    done
done
SITE_URL=http://127.0.0.1:8090 PASSIVE_URL=http://127.0.0.1:8092 SITE_DATA=$run/site/App_Data/data.xml dotnet test tests
