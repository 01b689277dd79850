#!/usr/bin/env bash
# Starts the stand-ins of the hosts the program needs (FTP host, authentication host, SQL Server, the
# VELVEVO COM server) and, where the program's settings (Mono's registry, HKCU\SOFTWARE\SELTAVO\WELVAZO)
# do not name them yet, points the settings at them and at local folders under PELDEVIA_HOME, as a
# user would in the Settings dialogs.
set -euo pipefail
here=$(cd "$(dirname "${BASH_SOURCE[0]}")" && pwd)
home=${PELDEVIA_HOME:-/var/tmp/peldevia}
export PELDEVIA_FTP_ROOT=${PELDEVIA_FTP_ROOT:-$home/ftp} PELDEVIA_FTP_ACCOUNT=${PELDEVIA_FTP_ACCOUNT:-ACCOUNT1}
export PELDEVIA_FTP_PASS=${PELDEVIA_FTP_PASS:-hostpass} PELDEVIA_SQL_PORT=${PELDEVIA_SQL_PORT:-14330}
export PELDEVIA_SL=${PELDEVIA_SL:-$home/sl}
bash "$here/FtpHost/ftphost.sh" "$PELDEVIA_FTP_ROOT" "$PELDEVIA_FTP_ACCOUNT" "$PELDEVIA_FTP_PASS"
bash "$here/AuthHost/authhost.sh" 127.0.0.2
bash "$here/SqlServer/sqlserver.sh" "$home/sql" "$PELDEVIA_SQL_PORT" Seltavo "$here/../PeldeVia/sql/seltavo.sql"
mkdir -p "$PELDEVIA_SL"/{FilesToImport,OrdersToExport,SavedOrders,IN,OUT,Copy,Devices,Backup} "$home/lib"
# The program names some folders in two spellings (Copy and COPY, Devices and DEVICES), one folder on
# Windows; here the second spelling is a link to the first.
[ -e "$PELDEVIA_SL/COPY" ] || ln -s Copy "$PELDEVIA_SL/COPY"
[ -e "$PELDEVIA_SL/DEVICES" ] || ln -s Devices "$PELDEVIA_SL/DEVICES"
# The VELVEVO COM server: libole32.so hands Mono's CoCreateInstance to the managed stand-in server;
# the CustomMarshalers stand-in goes ahead of Mono's own.
gcc -shared -fPIC -o "$home/lib/libole32.so" "$here/VELVEVO/ole32.c"
dotnet build "$here/VELVEVO/VELVEVO.Server.csproj" -c Release -nologo -v quiet >/dev/null
dotnet build "$here/CustomMarshalers/CustomMarshalers.csproj" -c Release -nologo -v quiet >/dev/null
export LD_LIBRARY_PATH="$home/lib${LD_LIBRARY_PATH:+:$LD_LIBRARY_PATH}"
export MONO_PATH="$here/CustomMarshalers/bin/Release/net48${MONO_PATH:+:$MONO_PATH}"
export VELVEVO_SERVER="$here/VELVEVO/bin/Release/net48/VELVEVO.Server.dll"
python3 - "$HOME/.mono/registry/CurrentUser/software/seltavo/welvazo/values.xml" <<PY
import os, sys, xml.etree.ElementTree as ET
path = sys.argv[1]
os.makedirs(os.path.dirname(path), exist_ok=True)
root = ET.parse(path).getroot() if os.path.exists(path) else ET.Element('values')
settings = {'DBServerName': '127.0.0.1,$PELDEVIA_SQL_PORT', 'DatabaseName': 'Seltavo', 'TrustedCnn': 'False',
            'DBAdminPass': '<password>', 'DBLoginPass': '<password>',
            'DACHost': '127.0.0.1', 'HostAccount': '$PELDEVIA_FTP_ACCOUNT', 'HostPass': '$PELDEVIA_FTP_PASS',
            'AuthSite': '127.0.0.2', 'LocalImportPath': '$PELDEVIA_SL/FilesToImport',
            'LocalExportPath': '$PELDEVIA_SL/OrdersToExport', 'LocalSavePath': '$PELDEVIA_SL/SavedOrders'}
present = {v.get('name') for v in root}
for name, value in settings.items():
    if name not in present:
        ET.SubElement(root, 'value', name=name, type='string').text = value
ET.ElementTree(root).write(path)
PY
