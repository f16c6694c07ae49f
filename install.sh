#!/usr/bin/env bash
# Installs what the programs need on a Debian machine: Mono, Xvfb, SQLite, the word list, an SMTP
# server for the mail tests with openssl for its certificate, pdftotext for the report tests, chmcmd (fp-utils) that builds the help
# file and a CHM viewer (xchm) for the desktop's opener, Liberation Sans for the fonts the forms
# name, a system tray (trayer) and xdotool with which the notifier test clicks its tray menu, and
# under CommonApplicationData (/usr/share under Mono) the spell-check dictionary folder at the path
# LanguageSupport.vb names and the e-mail templates at the path EmailTemplateProcessor.vb names.
set -e
cd "$(dirname "$0")"
export DEBIAN_FRONTEND=noninteractive
apt-get update
apt-get install -y mono-complete libmono-sqlite4.0-cil xvfb xauth sqlite3 wamerican python3-aiosmtpd openssl xdg-utils poppler-utils fp-utils xchm fonts-liberation trayer xdotool
dict_dir=/usr/share/$(grep -o 'dataFolder & "\\[^"]*Dictionary"' 001_CalibrationRecall4/src/LanguageSupport.vb | sed 's/.*"\\\(.*\)"/\1/; s|\\|/|g')
mkdir -p "$dict_dir"
cp /usr/share/dict/american-english "$dict_dir/en-US.dic"
install -D -m 644 001_CalibrationRecall4/src/EmailTemplates.xml "/usr/share/$(grep -o '"[^"]*EmailTemplates.xml"' 001_CalibrationRecall4/src/EmailTemplateProcessor.vb | tr -d '"' | tr '\\' /)"
# The forms name Microsoft Sans Serif, Tahoma and Segoe UI; Mono would put the wider DejaVu Sans in
# their place and scale the dialogs past their designed size: fontconfig gives Liberation Sans.
mkdir -p /etc/fonts/conf.d
cat > /etc/fonts/conf.d/60-calibration-recall-fonts.conf <<'XML'
<?xml version="1.0"?>
<!DOCTYPE fontconfig SYSTEM "fonts.dtd">
<fontconfig>
  <alias binding="same"><family>Microsoft Sans Serif</family><prefer><family>Liberation Sans</family></prefer></alias>
  <alias binding="same"><family>Tahoma</family><prefer><family>Liberation Sans</family></prefer></alias>
  <alias binding="same"><family>Segoe UI</family><prefer><family>Liberation Sans</family></prefer></alias>
</fontconfig>
XML
fc-cache -f >/dev/null
