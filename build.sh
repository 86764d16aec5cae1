#!/usr/bin/env bash
# Restores and builds every part (net48) and lays out the runnable app folder app/:
# app/bin (the exe, its libraries, images, parts), app/ini/config.xml, app/Data (with the database files
# made from 006_jpco/app/Data/DB/*.sql), app/Template, and the native stand-ins (app/odbc, app/bin/libunlha32.so).
set -e
cd "$(dirname "$0")"
dotnet build jpco.sln -nologo -v q
mkdir -p app
cp -rn 006_jpco/app/. app/
mkdir -p app/bin/Temp app/Data/DB app/Data/図面 app/Data/間取図 app/Data/案内図 app/Data/部品 \
         app/Data/部屋 app/Data/建具 app/Data/住宅設備 app/Template/賃貸
stubs/unlha32/build.sh app/bin
stubs/accdriver/build.sh app/odbc > /dev/null
006_jpco/app/Data/DB/make-db.sh app/Data/DB/SuperV3.3.mdb
[ -f app/Data/DB/regiband.mdb ] || sqlite3 -bail app/Data/DB/regiband.mdb < 006_jpco/app/Data/DB/regiband.sql
