#!/usr/bin/env bash
# Starts 015 CALRIRIA.ObtaFen (the main program): builds it, starts the SQL Server stand-in and the
# other servers from stubs/ (scripts/servers-start.sh), points the program's settings at them in
# CALRIRIA.ObtaFen.exe.config and runs it under Mono (under Xvfb when there is no display).
# MdiForm opens the splash: it reads XmlFile\Config.Xml, asks the update server for Ver.xml, checks
# the licence and, at login, stops at the registration form (no licence rows here).
set -euo pipefail
cd "$(dirname "$0")/.."
bash scripts/install.sh
dotnet build 015_CALRIRIAObtaFen/src/CALRIRIAObtaFen.vbproj -nologo -v q
if [ -f scripts/sqlserver-start.sh ]; then bash scripts/sqlserver-start.sh; fi
if [ -f scripts/servers-start.sh ]; then bash scripts/servers-start.sh; fi
# The data database of the current year, which an installation brings (empty: the program makes
# its tables from SQL_SCRIPT*.txt at login; it holds no licence rows).
if [ -f scripts/sqlserver-exec.sh ]; then
  db=dbObtaFen_$(date +%Y); sql=$(mktemp --suffix=.sql)
  printf "IF DB_ID(N'%s') IS NULL CREATE DATABASE [%s]\n" "$db" "$db" >"$sql"
  bash scripts/sqlserver-exec.sh "$sql" >/dev/null; rm -f "$sql"
fi
out=015_CALRIRIAObtaFen/src/bin/Debug

# The settings that name outside servers (their defaults are the addresses written in the code),
# pointed at this machine: appSettings keys and the web service URLs of My.Settings.
h=127.0.0.1
python3 - "$out/CALRIRIA.ObtaFen.exe.config" <<EOF
import os, sys
from xml.dom import minidom
path = sys.argv[1]
doc = minidom.parse(path) if os.path.exists(path) else minidom.parseString('<configuration/>')
root = doc.documentElement
def child(parent, tag, first=False):
    for e in parent.childNodes:
        if e.nodeType == e.ELEMENT_NODE and e.tagName == tag:
            return e
    e = doc.createElement(tag)
    parent.insertBefore(e, parent.firstChild) if first else parent.appendChild(e)
    return e
def keyed(parent, tag, attr, value):
    for e in parent.getElementsByTagName(tag):
        if e.getAttribute(attr) == value:
            return e
    e = parent.appendChild(doc.createElement(tag))
    e.setAttribute(attr, value)
    return e
system = ', System, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089'
name = 'CALRIRIA.ObtaFen.My.MySettings'
group = keyed(child(root, 'configSections', first=True), 'sectionGroup', 'name', 'applicationSettings')
group.setAttribute('type', 'System.Configuration.ApplicationSettingsGroup' + system)
section = keyed(group, 'section', 'name', name)
section.setAttribute('type', 'System.Configuration.ClientSettingsSection' + system)
section.setAttribute('requirePermission', 'false')
app = child(root, 'appSettings')
for k, v in [('ServerOVH', '$h,${SQLSERVER_STUB_PORT:-1433}'), ('IndirizzoPingOVH', '$h'),
             ('ServerFtp', '$h:${FTP_PORT:-2121}'), ('SmtpHost', '$h'), ('SmtpPort', '${SMTP_PORT:-2525}'),
             ('UrlVersione', 'http://$h:${UPDATE_PORT:-8090}/OBTAFEN/Ver.xml'),
             ('UrlScript', 'http://$h:${UPDATE_PORT:-8090}/OBTAFEN/'),
             ('PathDirAdozioniWeb', 'http://$h:${ADOZIONI_PORT:-8021}/ExpAdozioni/')]:
    keyed(app, 'add', 'key', k).setAttribute('value', v)
sect = child(child(root, 'applicationSettings'), name)
for k, v in [('CALRIRIA_ObtaFen_WsSmartGaltadex_Service', 'http://$h:${SMART_PORT:-8080}/service.asmx'),
             ('CALRIRIA_ObtaFen_WsLicenzeCalriria_Service', 'http://$h:${LICENZE_PORT:-8082}/Service.asmx'),
             ('GaltadexSocio_WsAdozioni_Service', 'http://$h:${ADOZIONI_PORT:-8021}/service.asmx')]:
    s = keyed(sect, 'setting', 'name', k)
    s.setAttribute('serializeAs', 'String')
    val = child(s, 'value')
    for n in list(val.childNodes):
        val.removeChild(n)
    val.appendChild(doc.createTextNode(v))
with open(path, 'w', encoding='utf-8') as f:
    doc.writexml(f, encoding='utf-8')
EOF

cd "$out"
export MONO_IOMAP=all
# The program reads and writes Italian dates and numbers ("20/05/2026"): it runs in it-IT, as 007 does.
export LANG=it_IT.UTF-8
if [ -n "${DISPLAY:-}" ]; then exec mono CALRIRIA.ObtaFen.exe "$@"; else exec xvfb-run -a mono CALRIRIA.ObtaFen.exe "$@"; fi
