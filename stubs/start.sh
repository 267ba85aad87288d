#!/usr/bin/env bash
# Starts LEDNews here with stand-ins for what this machine lacks: nginx serves the sample feeds
# for both feed hosts, a throwaway certificate authority makes their https trusted by Mono,
# Xvfb gives a display when there is none, and stubs/xdg-open records the browser's URLs.
# Debian's Mono 6.8 finds xdg-open but never hands it the URL: Process.Start(url) only runs a
# program at the URL's path under the working folder. So the program runs in a folder where each
# link that the stub feeds and the settings screen name is such a path, linked to xdg-open.
# Run as root from anywhere: bash stubs/start.sh. What it started stops when the program exits.
set -eu
stubs=$(cd "$(dirname "$0")" && pwd)
root=$(dirname "$stubs")
exe=$root/src/bin/Debug/net48/LEDNews.exe
hosts="www3.nhk.or.jp news.yahoo.co.jp"

command -v mono >/dev/null && command -v nginx >/dev/null && command -v Xvfb >/dev/null ||
    { apt-get update -qq && DEBIAN_FRONTEND=noninteractive apt-get install -y -qq mono-complete nginx-light xvfb xauth openssl >/dev/null; }
[ -f "$exe" ] || dotnet build "$root/src" -v q

run=${XDG_CACHE_HOME:-$HOME/.cache}/lednews-stubs
mkdir -p "$run/tmp"
ln -sfn "$stubs/feeds" "$run/feeds"
cp "$stubs/nginx.conf" "$run/nginx.conf"
if [ ! -f "$run/cert.pem" ]; then
    openssl req -x509 -newkey rsa:2048 -nodes -days 3650 -subj "/CN=LEDNews stub CA $(date +%s)" \
        -keyout "$run/ca.key" -out "$run/ca.pem" 2>/dev/null
    openssl req -newkey rsa:2048 -nodes -subj "/CN=news.yahoo.co.jp" \
        -keyout "$run/key.pem" -out "$run/cert.csr" 2>/dev/null
    printf 'subjectAltName=DNS:%s,DNS:%s\n' $hosts > "$run/san.ext"
    openssl x509 -req -in "$run/cert.csr" -CA "$run/ca.pem" -CAkey "$run/ca.key" -CAcreateserial \
        -days 3650 -extfile "$run/san.ext" -out "$run/cert.pem" 2>/dev/null
    cert-sync --quiet --user "$run/ca.pem"
fi
browser=$run/browser
for url in $(grep -rhoE '^<item><title>[^<]*</title><link>[^<]*' "$stubs/feeds" | sed 's/.*<link>//') \
           $(grep -oE 'https?://[^"]+' "$root/src/FormSetting.Designer.vb"); do
    mkdir -p "$browser/$(dirname "$url")" && ln -sfn "$stubs/xdg-open" "$browser/$url"
done
grep -q "# lednews stubs" /etc/hosts || echo "127.0.0.1 $hosts # lednews stubs" >> /etc/hosts

pids=()
trap 'kill "${pids[@]}" 2>/dev/null || true' EXIT
nginx -p "$run" -c nginx.conf & pids+=($!)
if [ -z "${DISPLAY:-}" ]; then
    Xvfb :77 -screen 0 1280x1024x24 >/dev/null 2>&1 & pids+=($!)
    export DISPLAY=:77
fi
export PATH=$stubs:$PATH
cd "$browser"
mono "$exe"
