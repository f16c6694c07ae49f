#!/usr/bin/env bash
# Installs what the programs need on a Debian machine: Mono, Xvfb, SQLite, the word list, an SMTP
# server for the mail tests, pdftotext for the report tests, chmcmd (fp-utils) that builds the help
# file and a CHM viewer (xchm) for the desktop's opener, and under CommonApplicationData
# (/usr/share under Mono) the spell-check dictionary folder at the path LanguageSupport.vb names and
# the e-mail templates at the path EmailTemplateProcessor.vb names.
set -e
cd "$(dirname "$0")"
export DEBIAN_FRONTEND=noninteractive
apt-get update
apt-get install -y mono-complete libmono-sqlite4.0-cil xvfb xauth sqlite3 wamerican python3-aiosmtpd xdg-utils poppler-utils fp-utils xchm
dict_dir=/usr/share/$(grep -o 'dataFolder & "\\[^"]*Dictionary"' 001_CalibrationRecall4/src/LanguageSupport.vb | sed 's/.*"\\\(.*\)"/\1/; s|\\|/|g')
mkdir -p "$dict_dir"
cp /usr/share/dict/american-english "$dict_dir/en-US.dic"
install -D -m 644 001_CalibrationRecall4/src/EmailTemplates.xml "/usr/share/$(grep -o '"[^"]*EmailTemplates.xml"' 001_CalibrationRecall4/src/EmailTemplateProcessor.vb | tr -d '"' | tr '\\' /)"
