#!/bin/sh
# Builds the databases of one language folder from its SQL text with sqlite3 (part of the Jet stand-in):
#   Materialy.sql -> Materialy.mdb;  Projekty.sql -> UrsaProjekty.mdb and UrsaSelnezaProjekty.mdb
# Usage: make-data.sh <lang folder>, e.g. make-data.sh 002_Strecha/lang/Cesky
set -e
dir=${1:?usage: make-data.sh <lang folder>}
build() {
	rm -f "$dir/$2.tmp"
	sqlite3 -bail "$dir/$2.tmp" < "$dir/$1"
	mv -f "$dir/$2.tmp" "$dir/$2"
}
build Materialy.sql Materialy.mdb
build Projekty.sql UrsaProjekty.mdb
build Projekty.sql UrsaSelnezaProjekty.mdb
