#!/bin/bash
# Builds the page, makes a fresh database with the sample data and serves
# http://127.0.0.1:8080/passwords/shared/addpermissions.aspx until stopped.
set -e
cd "$(dirname "$0")"
dotnet build src/App.vbproj -nologo -v quiet
rm -f src/App_Data/passwordstate.db
sqlite3 src/App_Data/passwordstate.db < src/App_Data/schema.sql
sqlite3 src/App_Data/passwordstate.db < stubs/sample-data.sql
exec ./host.sh src 8080
