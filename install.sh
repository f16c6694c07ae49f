#!/usr/bin/env bash
# Installs what the programs need on a Debian machine: Mono, Xvfb, SQLite, the word list, an SMTP
# server for the mail tests, and the spell-check dictionary folder under CommonApplicationData
# (/usr/share under Mono) at the path LanguageSupport.vb names.
set -e
cd "$(dirname "$0")"
export DEBIAN_FRONTEND=noninteractive
apt-get update
apt-get install -y mono-complete libmono-sqlite4.0-cil xvfb xauth sqlite3 wamerican python3-aiosmtpd
dict_dir=/usr/share/$(grep -o 'dataFolder & "\\[^"]*Dictionary"' 001_CalibrationRecall4/src/LanguageSupport.vb | sed 's/.*"\\\(.*\)"/\1/; s|\\|/|g')
mkdir -p "$dict_dir"
cp /usr/share/dict/american-english "$dict_dir/en-US.dic"
