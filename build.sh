#!/bin/bash
# Builds everything: PCL, the stand-ins under stubs/, the three programs and their tests (into bin/).
set -e
cd "$(dirname "$0")"
dotnet build build.proj -nologo -v q -clp:ErrorsOnly
